''' <summary>
''' Maintains three lookup tables in the shared DataSet xDeclare.DB (part categories, manufacturers
''' and vendors), showing each in its own list control filled at Load. Categories and manufacturers
''' are edited inline: one text box and one button per table, where the button caption ("Add" or
''' "Del") is the mode, set by whichever of the text box or list last got focus. Vendors live in a
''' ListView whose item Tag holds the row ID, and are edited through the frmNewVendor dialog. Every
''' change is committed with AcceptChanges, flags xActivity.DataChanged and calls Main.SaveDatabase
''' when xCS.SaveChangesRealtime is on. A find box steps through vendors, and a tooltip plus timer
''' report misses.
''' </summary>
Public Class frmPartSetup

    Public Sub frmPartSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' FILL 3 LISTS
        lstCategories.Items.Clear()
        lstManufacturers.Items.Clear()
        lstVendors.Items.Clear()
        Dim dtS As DataTable = xDeclare.DB.Tables("PartCategories")        ' CATEGORIES
        Dim rs As DataRow
        For Each rs In dtS.Rows
            lstCategories.Items.Add(rs("Category"))
        Next
        dtS = xDeclare.DB.Tables("Manufacturers")       ' MANUFACTURERS
        Dim rs1 As DataRow
        For Each rs1 In dtS.Rows
            lstManufacturers.Items.Add(rs1("Manufacturer"))
        Next
        dtS = xDeclare.DB.Tables("Vendors")      ' VENDORS
        Dim rs2 As DataRow
        For Each rs2 In dtS.Rows
            ' lstVendors is a ListView: the row ID goes into the item Tag so Edit and Delete can
            ' locate the row with Rows.Find, which needs the table's primary key to be that ID;
            ' Location and Contact follow as subitems in that column order.
            lstVendors.Items.Add(rs2("Vendor"))
            lstVendors.Items(lstVendors.Items.Count - 1).Tag = rs2("ID")
            lstVendors.Items(lstVendors.Items.Count - 1).SubItems.Add(rs2("Location"))
            lstVendors.Items(lstVendors.Items.Count - 1).SubItems.Add(rs2("Contact"))
        Next

    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        ' now close up the window
        Me.Close()

    End Sub

#Region "categories"

    Private Sub cmdCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCategory.Click

        ' The caption decides the action; txtCategory_GotFocus sets "Add" and
        ' lstCategories_GotFocus sets "Del", so the button does whatever the last focused control
        ' implies.
        If cmdCategory.Text = "Add" Then

            ' add new category
            ' but first, is the structure empty?
            If Trim(txtCategory.Text) = "" Then Exit Sub

            ' is it a duplicate?
            Dim nCount As Integer
            ' The duplicate test is case-insensitive and ignores surrounding spaces in the input,
            ' so typing " brakes " is rejected when "Brakes" is listed, since both become
            ' "BRAKES".
            For nCount = 0 To lstCategories.Items.Count - 1
                If UCase(Trim(txtCategory.Text)) = UCase(lstCategories.Items.Item(nCount)) Then
                    MsgBox("Category already exists", MsgBoxStyle.Information, "Existing Category")
                    txtCategory.Focus()
                    txtCategory.SelectAll()
                    Exit Sub
                End If
            Next

            ' it's a brand new one, so add it
            Dim xRow As DataRow
            ' The row is added and accepted at once, leaving it Unchanged in the table; the list
            ' then gets the same trimmed text so list and table stay in step.
            xRow = xDeclare.DB.Tables("PartCategories").NewRow
            xRow("Category") = Trim(txtCategory.Text)
            xDeclare.DB.Tables("PartCategories").Rows.Add(xRow)
            xDeclare.DB.Tables("PartCategories").AcceptChanges()
            lstCategories.Items.Add(Trim(txtCategory.Text))
            lstCategories.SelectedItem = Trim(txtCategory.Text)

        ElseIf cmdCategory.Text = "Del" Then

            ' del a category
            If lstCategories.SelectedItems.Count = 0 Then Exit Sub
            ' Single quotes in the name are doubled for the Select filter, so O'Neil becomes
            ' 'O''Neil'; only the first matching row is deleted, and AcceptChanges then removes it
            ' from the table.
            xDeclare.DB.Tables("PartCategories").Select("Category = '" & Replace(CStr(lstCategories.SelectedItem), "'", "''") & "'")(0).Delete()
            xDeclare.DB.Tables("PartCategories").AcceptChanges()
            lstCategories.Items.Remove(lstCategories.SelectedItem)

        End If

        xDeclare.xActivity.DataChanged = True

        If xDeclare.xCS.SaveChangesRealtime = True Then Main.SaveDatabase()

        ' Focusing the emptied text box fires txtCategory_GotFocus, which resets the caption to
        ' "Add" and makes Enter trigger the button.
        txtCategory.Text = ""
        txtCategory.Focus()

    End Sub

    Private Sub txtCategory_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCategory.GotFocus

        cmdCategory.Text = "Add"
        Me.AcceptButton = cmdCategory

    End Sub

    Private Sub txtCategory_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCategory.LostFocus

        Me.AcceptButton = Nothing

    End Sub

    ''' <summary>
    ''' Delete removes the selected category and keeps a neighbour selected: deleting the last of
    ''' three (index 2) selects index 1, while deleting index 0 reselects index 0, which now holds
    ''' the next item.
    ''' </summary>
    Private Sub lstCategories_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstCategories.KeyDown

        If e.KeyCode = Keys.Delete Then
            Dim xLST As ListBox
            xLST = lstCategories
            If xLST.SelectedItems.Count = 0 Then Exit Sub
            Dim nIDX As Integer = xLST.SelectedIndex
            Dim bActual As Boolean = False
            If nIDX = xLST.Items.Count - 1 Then bActual = True
            ' The list has focus here, so its GotFocus has already set the caption to "Del"; the
            ' click handler moves focus to the text box, which is why the list is refocused
            ' afterwards.
            If e.KeyCode = Keys.Delete Then cmdCategory_Click(lstCategories, Nothing)
            ' Deleting the only item leaves nothing to select, so selection is not attempted.
            If xLST.Items.Count = 0 Then Exit Sub
            If bActual = True Then
                xLST.SelectedIndex = nIDX - 1
            Else
                xLST.SelectedIndex = nIDX
            End If
            xLST.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter jumps to the text box, whose GotFocus switches the button back to "Add".
            txtCategory.Focus()
            txtCategory.SelectAll()
        End If

    End Sub

    Private Sub lstCategories_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCategories.GotFocus

        ' With an empty list there is nothing to delete, so the button stays in Add mode.
        If lstCategories.Items.Count > 0 Then
            cmdCategory.Text = "Del"
        Else
            cmdCategory.Text = "Add"
        End If

    End Sub

#End Region

#Region "manufacturers"

    Private Sub cmdManufacturer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdManufacturer.Click

        ' Mirrors cmdCategory_Click against the Manufacturers table and its Manufacturer column,
        ' with the same trim, case-insensitive duplicate test and quote doubling.
        If cmdManufacturer.Text = "Add" Then

            ' add new manufacturer
            ' but first, is the structure empty?
            If Trim(txtManufacturer.Text) = "" Then Exit Sub

            ' is it a duplicate?
            Dim nCount As Integer
            For nCount = 0 To lstManufacturers.Items.Count - 1
                If UCase(Trim(txtManufacturer.Text)) = UCase(lstManufacturers.Items.Item(nCount)) Then
                    MsgBox("Manufacturer already exists", MsgBoxStyle.Information, "Existing Manufacturer")
                    txtManufacturer.Focus()
                    txtManufacturer.SelectAll()
                    Exit Sub
                End If
            Next

            ' it's a brand new one, so add it
            Dim xRow As DataRow
            xRow = xDeclare.DB.Tables("Manufacturers").NewRow
            xRow("Manufacturer") = Trim(txtManufacturer.Text)
            xDeclare.DB.Tables("Manufacturers").Rows.Add(xRow)
            xDeclare.DB.Tables("Manufacturers").AcceptChanges()
            lstManufacturers.Items.Add(Trim(txtManufacturer.Text))
            lstManufacturers.SelectedItem = Trim(txtManufacturer.Text)

        ElseIf cmdManufacturer.Text = "Del" Then

            ' del a manufacturer
            If lstManufacturers.SelectedItems.Count = 0 Then Exit Sub
            xDeclare.DB.Tables("Manufacturers").Select("Manufacturer = '" & Replace(CStr(lstManufacturers.SelectedItem), "'", "''") & "'")(0).Delete()
            xDeclare.DB.Tables("Manufacturers").AcceptChanges()
            lstManufacturers.Items.Remove(lstManufacturers.SelectedItem)

        End If
        xDeclare.xActivity.DataChanged = True

        If xDeclare.xCS.SaveChangesRealtime = True Then Main.SaveDatabase()

        txtManufacturer.Text = ""
        txtManufacturer.Focus()

    End Sub

    Private Sub txtManufacturer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtManufacturer.GotFocus

        cmdManufacturer.Text = "Add"
        AcceptButton = cmdManufacturer

    End Sub

    Private Sub txtManufacturer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtManufacturer.LostFocus

        Me.AcceptButton = Nothing

    End Sub

    ''' <summary>
    ''' Same Delete and Enter handling as lstCategories_KeyDown, driving cmdManufacturer_Click while
    ''' the list has focus so the caption is "Del".
    ''' </summary>
    Private Sub lstManufacturers_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstManufacturers.KeyDown

        If e.KeyCode = Keys.Delete Then
            Dim xLST As ListBox
            xLST = lstManufacturers
            If xLST.SelectedItems.Count = 0 Then Exit Sub
            Dim nIDX As Integer = xLST.SelectedIndex
            Dim bActual As Boolean = False
            If nIDX = xLST.Items.Count - 1 Then bActual = True
            If e.KeyCode = Keys.Delete Then cmdManufacturer_Click(lstManufacturers, Nothing)
            If xLST.Items.Count = 0 Then Exit Sub
            If bActual = True Then
                xLST.SelectedIndex = nIDX - 1
            Else
                xLST.SelectedIndex = nIDX
            End If
            xLST.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            txtManufacturer.Focus()
            txtManufacturer.SelectAll()
        End If

    End Sub

    Private Sub lstManufacturers_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstManufacturers.GotFocus

        If lstManufacturers.Items.Count > 0 Then
            cmdManufacturer.Text = "Del"
        Else
            cmdManufacturer.Text = "Add"
        End If

    End Sub

#End Region

#Region "searching"

    Private Sub txtFind_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.GotFocus

        ' While the find box has focus, Enter runs cmdFind_Click; losing focus clears this so
        ' Enter does nothing elsewhere.
        AcceptButton = cmdFind

    End Sub

    Private Sub txtFind_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.LostFocus

        Me.AcceptButton = Nothing

    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged

    End Sub

#End Region

#Region "vendors"

    Private Sub lstVendors_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstVendors.SelectedIndexChanged

    End Sub

    Private Sub cmdNewVendor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewVendor.Click

        ' frmNewVendor is shown modally, so the cursor is restored only after the dialog closes;
        ' its caption and button text tell the dialog it is adding rather than saving.
        Me.Cursor = Cursors.WaitCursor
        frmNewVendor.Text = "New Vendor"
        frmNewVendor.cmdAdd.Text = "Add"
        frmNewVendor.ShowDialog()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdEditVendor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditVendor.Click

        ' Only the first selected item is edited; with no selection nothing happens.
        If lstVendors.SelectedItems.Count = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim xRow As DataRow
        ' The vendor is found by the row ID kept in the item's Tag.
        xRow = xDeclare.DB.Tables("Vendors").Rows.Find(lstVendors.SelectedItems.Item(0).Tag)
        ' The dialog fields are prefilled from the row found by the ID in the item Tag, and the
        ' "Save" caption switches the dialog to edit mode.
        frmNewVendor.txtVendor.Text = xRow("Vendor")
        frmNewVendor.txtLocation.Text = xRow("Location")
        frmNewVendor.txtContact.Text = xRow("Contact")

        frmNewVendor.Text = "Edit Vendor"
        frmNewVendor.cmdAdd.Text = "Save"
        frmNewVendor.ShowDialog()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdDelVendor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelVendor.Click

        If lstVendors.SelectedItems.Count = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' This uses the same row ID lookup as Edit.
        xDeclare.DB.Tables("Vendors").Rows.Find(lstVendors.SelectedItems.Item(0).Tag).Delete()
        ' As with the other tables, the deletion is accepted immediately and flagged as changed
        ' before the optional real-time save.
        xDeclare.DB.Tables("Vendors").AcceptChanges()
        xDeclare.xActivity.DataChanged = True
        If xDeclare.xCS.SaveChangesRealtime = True Then Main.SaveDatabase()
        ' The list item is removed only after the table row, so a failed lookup leaves the list
        ' unchanged.
        lstVendors.SelectedItems(0).Remove()
        Me.Cursor = Cursors.Default

    End Sub

#End Region

    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click

        '' search for the vendor
        If Trim(txtFind.Text) = "" Or lstVendors.Items.Count = 0 Then
            Exit Sub
        End If
        Dim nStart As Integer = 0
        '' start at the beginning or just after where we left off
        If lstVendors.SelectedItems.Count > 0 Then nStart = lstVendors.SelectedItems(0).Index + 1
        ' search
        On Error GoTo NotFound
        ' When FindItemWithText finds nothing it returns Nothing, so setting Selected raises an
        ' error that On Error sends to NotFound, as does any other error from the search.
        lstVendors.FindItemWithText(Trim(txtFind.Text), True, nStart).Selected = True
        lstVendors.Focus()
        Exit Sub

NotFound:
        ' The search text is reselected so the user can retype straight away.
        txtFind.Focus()
        txtFind.SelectAll()
        ' The tooltip is reactivated here because Timer1_Tick deactivates it after each message.
        ToolTip1.Active = True
        ToolTip1.ToolTipTitle = "Not Found"
        ToolTip1.Show("'" & txtFind.Text & "' not found", txtFind)

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Deactivating the tooltip hides the message early, and the timer stops itself so it fires
        ' once per popup.
        ToolTip1.Active = False
        Timer1.Enabled = False

    End Sub

    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup

        ' this timer will shut down the tooltip message quicker than usual
        Timer1.Enabled = False
        Timer1.Enabled = True

    End Sub

End Class
