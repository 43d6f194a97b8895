''' <summary>
''' Collects a vendor name, location and contact, and either adds a new row to the Vendors table or
''' updates the row of the vendor selected in frmPartSetup's vendor list. The caption of cmdAdd
''' picks the mode: "Add" inserts and "Save" updates. Both modes reject a name and location pair
''' already in that list, refresh frmPartSetup, reselect the vendor and close the form. Tooltip
''' errors are hidden by Timer1, and Timer2 selects a text box's contents after it gets focus.
''' </summary>
Public Class frmNewVendor

    ''' <summary>
    ''' Returns True only when both name and location are non-blank. Otherwise it focuses the first
    ''' blank field, shows a tooltip on it and returns False.
    ''' </summary>
    Private Function VendorValid() As Boolean
        Dim xError As Boolean = False

        If Trim(txtVendor.Text) = "" Then
            txtVendor.Focus()
            ToolTip1.Active = True
            ToolTip1.Show("Vendor Name is required", txtVendor)
        ElseIf Trim(txtLocation.Text) = "" Then
            txtLocation.Focus()
            ToolTip1.Active = True
            ToolTip1.Show("Location is required", txtLocation)
        Else
            xError = True
        End If

        Return xError

    End Function

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim dr As DataRow
        Dim index As Integer

        If VendorValid() = False Then Exit Sub

        ' A blank contact is stored as the text "None", not as an empty value.
        If Trim(txtContact.Text) = "" Then
            txtContact.Text = "None"
        End If

        If cmdAdd.Text = "Add" Then

            'make sure vendor does not already exist
            With frmPartSetup.lstVendors
                For index = 0 To .Items.Count - 1
                    ' The comparison ignores case and trims only the typed text, so "acme " with
                    ' "east" matches an item "ACME" at "East".
                    If UCase(Trim(txtVendor.Text)) = UCase(.Items(index).Text) And _
                        UCase(Trim(txtLocation.Text)) = UCase(.Items(index).SubItems(1).Text) Then
                        txtVendor.Focus()
                        ToolTip1.Active = True
                        ToolTip1.Show("Vendor already exists", txtVendor)
                        Exit Sub
                    End If

                Next
            End With

            dr = DB.Tables("Vendors").NewRow
            dr("Vendor") = Trim(txtVendor.Text)
            dr("Location") = Trim(txtLocation.Text)
            dr("Contact") = Trim(txtContact.Text)

            DB.Tables("Vendors").Rows.Add(dr)
            ' AcceptChanges marks the new row Unchanged, so the table holds no pending insert for
            ' it.
            DB.Tables("Vendors").AcceptChanges()

            ' Calling frmPartSetup's Load handler rebuilds its vendor list, so the new vendor is
            ' in the list before the next line selects it.
            frmPartSetup.frmPartSetup_Load(Me, Nothing)
            ' FindItemWithText returns the first item whose text begins with the name, so a vendor
            ' with the same name at another location may be selected instead.
            frmPartSetup.lstVendors.FindItemWithText(Trim(txtVendor.Text)).Selected = True
            txtVendor.Focus()
            txtVendor.Text = ""
            txtLocation.Text = ""
            txtContact.Text = ""

            'change data status
            xActivity.DataChanged = True
            ' With realtime saving on, the data is saved at once; otherwise DataChanged records
            ' that there are unsaved changes.
            If xCS.SaveChangesRealtime Then
                Main.SaveDatabase()
            End If

            Me.Close()

        ElseIf cmdAdd.Text = "Save" Then

            'make sure new vendor does not already exist
            With frmPartSetup.lstVendors
                For index = 0 To .Items.Count - 1
                    ' The selected item is the vendor being edited, so it is skipped. As in Add,
                    ' name and location are compared, so the same name at another location is
                    ' allowed.
                    If .Items(index).Selected = False Then

                        If UCase(Trim(txtVendor.Text)) = UCase(.Items(index).Text) And _
                            UCase(Trim(txtLocation.Text)) = UCase(.Items(index).SubItems(1).Text) Then
                            txtVendor.Focus()
                            ToolTip1.Active = True
                            ToolTip1.Show("Vendor already exists", txtVendor)
                            Exit Sub
                        End If

                    End If
                Next
            End With
            ' Needs a selected vendor in frmPartSetup, whose Tag holds the row's primary key for
            ' Rows.Find.
            dr = DB.Tables("Vendors").Rows.Find(frmPartSetup.lstVendors.SelectedItems(0).Tag)
            dr("Vendor") = Trim(txtVendor.Text)
            dr("Location") = Trim(txtLocation.Text)
            dr("Contact") = Trim(txtContact.Text)
            dr.AcceptChanges()

            'change data status
            xActivity.DataChanged = True
            If xCS.SaveChangesRealtime Then
                Main.SaveDatabase()
            End If

            frmPartSetup.frmPartSetup_Load(Me, Nothing)

            frmPartSetup.lstVendors.FindItemWithText(Trim(txtVendor.Text)).Selected = True
            txtVendor.Focus()
            txtVendor.Text = ""
            txtLocation.Text = ""
            txtContact.Text = ""

            Me.Close()

        End If
    End Sub

    ''' <summary>
    ''' Clears the fields and closes the form without touching the table.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        txtVendor.Focus()
        txtVendor.Text = ""
        txtLocation.Text = ""
        txtContact.Text = ""
        Me.Close()
    End Sub

    Private Sub txtAllTextbox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.GotFocus, txtContact.GotFocus, txtLocation.GotFocus
        ' SelectAll is deferred to Timer2's tick, so it runs after the focus event has finished.
        Timer2.Enabled = True
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ToolTip1.Active = False
        Timer1.Enabled = False
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If txtVendor.Focused Then
            txtVendor.SelectAll()
        ElseIf txtLocation.Focused Then
            txtLocation.SelectAll()
        ElseIf txtContact.Focused Then
            txtContact.SelectAll()
        End If
        ' Disabling the timer makes each focus change select the text only once.
        Timer2.Enabled = False
    End Sub

    Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup
        ' Turning Timer1 off and on restarts its interval, so each new tooltip gets a full
        ' interval before Timer1_Tick deactivates it.
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub
End Class
