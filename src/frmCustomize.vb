''' <summary>
''' Lets the user choose which columns appear in the part and broken-part lists and their two info
''' panels, whether those columns autosize, and whether tasks show as a plain or grouped list, with
''' a sample task list as a preview. Load copies stored column names from the registry and from
''' xPLV/xBLV into on-screen list boxes, then sets xNew from xCS. Every edit handler changes the
''' on-screen lists or xNew and then calls DataChanged, which compares them with the stored state,
''' sets one flag per area and enables or disables Apply. Apply reads those flags to write only the
''' changed areas to the registry and has xAction reload the matching views, so DataChanged must run
''' after each edit and before Apply. The enabled state of the Apply button also drives Reset and
''' Cancel.
''' </summary>
Public Class frmCustomize

    ''' <summary>
    ''' Pending settings changed by the task-view radio buttons and the autosize check boxes; set
    ''' from xCS at the end of load and compared with xCS by DataChanged.
    ''' </summary>
    Private xNew As AutoMonitorSettings


    ' Value change notification
    Private pbPartListChanged As Boolean = False
    ''' <summary>
    ''' DataChanged rewrites every one of these flags from the current form state on each call, and
    ''' cmdApply_Click reads them to decide which areas to save and reload.
    ''' </summary>
    Private pbBrokenPartListChanged As Boolean = False
    Private pbTaskListChanged As Boolean = False
    Private pbAutoSizePartsChanged As Boolean = False
    Private pbAutoSizeBrokenPartsChanged As Boolean = False

#Region "Change Notification"

    ''' <summary>
    ''' Returns True when any of the three on-screen part-column lists differs from the matching
    ''' xPLV list in length or in the item at any position, so reordering alone counts as a change.
    ''' Example: stored [A, B, C] against on-screen [A, C, B] passes the length check and returns
    ''' True at index 1. Any runtime error shows its message and is reported as a change.
    ''' </summary>
    Private Function PartColumnsChanged() As Boolean
        Dim bChanged As Boolean
        bChanged = False
        On Error GoTo ErrTrap

        ' Lengths are compared first, so the loops below run only when both lists of each pair
        ' have the same count, and indexing the on-screen list over the stored list's range stays
        ' in bounds.
        If xPLV.PartListColumns_PartList.Items.Count <> lstColumns_PartList.Items.Count Or _
            xPLV.PartListColumns_Info1.Items.Count <> lstColumns_PartInfo1.Items.Count Or _
            xPLV.PartListColumns_Info2.Items.Count <> lstColumns_PartInfo2.Items.Count Then
            Return True
        End If

        Dim i As Integer
        For i = 0 To xPLV.PartListColumns_PartList.Items.Count - 1
            ' A mismatch at any position returns True at once, and the remaining positions are not
            ' checked.
            If lstColumns_PartList.Items(i) <> xPLV.PartListColumns_PartList.Items(i) Then Return True
        Next
        For i = 0 To xPLV.PartListColumns_Info1.Items.Count - 1
            If lstColumns_PartInfo1.Items(i) <> xPLV.PartListColumns_Info1.Items(i) Then Return True
        Next
        For i = 0 To xPLV.PartListColumns_Info2.Items.Count - 1
            If lstColumns_PartInfo2.Items(i) <> xPLV.PartListColumns_Info2.Items(i) Then Return True
        Next

        ' Reached only when every item matched, and returns False here, so the ErrTrap block below
        ' runs only through the On Error jump.
        If Not bChanged Then Return False

' Error handler: the message is shown and True is returned, so a failed comparison leaves Apply
' enabled.
ErrTrap:
        bChanged = True
        MsgBox(Err.Description)
        Return True
    End Function

    ''' <summary>
    ''' Same comparison as PartColumnsChanged, made between the three on-screen broken-part lists
    ''' and the xBLV lists, with the same error handling.
    ''' </summary>
    Private Function BrokenPartColumnsChanged() As Boolean
        Dim bChanged As Boolean
        bChanged = False
        On Error GoTo ErrTrap

        If xBLV.PartListColumns_PartList.Items.Count <> lstColumns_BrokenPartList.Items.Count Or _
            xBLV.PartListColumns_Info1.Items.Count <> lstColumns_BrokenPartInfo1.Items.Count Or _
            xBLV.PartListColumns_Info2.Items.Count <> lstColumns_BrokenPartInfo2.Items.Count Then
            Return True
        End If

        Dim i As Integer
        For i = 0 To xBLV.PartListColumns_PartList.Items.Count - 1
            If lstColumns_BrokenPartList.Items(i) <> xBLV.PartListColumns_PartList.Items(i) Then Return True
        Next
        For i = 0 To xBLV.PartListColumns_Info1.Items.Count - 1
            If lstColumns_BrokenPartInfo1.Items(i) <> xBLV.PartListColumns_Info1.Items(i) Then Return True
        Next
        For i = 0 To xBLV.PartListColumns_Info2.Items.Count - 1
            If lstColumns_BrokenPartInfo2.Items(i) <> xBLV.PartListColumns_Info2.Items(i) Then Return True
        Next

        If Not bChanged Then Return False

ErrTrap:
        bChanged = True
        MsgBox(Err.Description)
        Return True
    End Function

#End Region

#Region "Form Control"

    ''' <summary>
    ''' Recomputes all five change flags from scratch and returns True if any is set. Nothing
    ''' carries over between calls, so undoing an edit, such as moving a column back to its old
    ''' place, clears its flag and disables Apply again. Autosize is compared through xNew, the
    ''' columns through the list boxes, and the task view through the radio button.
    ''' </summary>
    Private Function DataChanged() As Boolean
        Dim bChanged As Boolean

        bChanged = False

        If xCS.AutosizePartColumns <> xNew.AutosizePartColumns Then
            bChanged = True
            pbAutoSizePartsChanged = True
        Else
            pbAutoSizePartsChanged = False
        End If

        If xCS.AutosizeBrokenPartColumns <> xNew.AutosizeBrokenPartColumns Then
            bChanged = True
            pbAutoSizeBrokenPartsChanged = True
        Else
            pbAutoSizeBrokenPartsChanged = False
        End If

        If PartColumnsChanged() Then
            bChanged = True
            pbPartListChanged = True
        Else
            pbPartListChanged = False
        End If

        If BrokenPartColumnsChanged() Then
            bChanged = True
            pbBrokenPartListChanged = True
        Else
            pbBrokenPartListChanged = False
        End If

        ' The task mode is read from the standard radio button, which the click handlers keep
        ' matched to xNew.TaskListStandard.
        If xCS.TaskListStandard <> rbStandardTaskList.Checked Then
            bChanged = True
            pbTaskListChanged = True
        Else
            pbTaskListChanged = False
        End If

        Return bChanged

    End Function

    ''' <summary>
    ''' Appends the item selected in lstColumns_All to DestListBox and refreshes Apply. A name
    ''' already in the destination is refused with a notice, except "&lt;&lt; Space &gt;&gt;", which
    ''' may be added any number of times. Nothing happens when no item is selected.
    ''' </summary>
    Private Function MoveToList(ByVal DestListBox As ListBox) As Boolean
        If lstColumns_All.SelectedItems.Count = 0 Then Exit Function

        If DestListBox.Items.Count - 1 <> -1 Then
            Dim i As Integer
            For i = 0 To DestListBox.Items.Count - 1
                ' Compares the selected item with each existing entry; the spacer is exempt so
                ' several spacers can sit in one list.
                If lstColumns_All.SelectedItem = DestListBox.Items(i) And lstColumns_All.SelectedItem <> "<< Space >>" Then
                    MsgBox("Column already exists in this list", MsgBoxStyle.Information, "Notice")
                    Exit Function
                End If
            Next
        End If

        ' The new entry goes to the end of the destination and becomes its selection, so the Up
        ' button can move it into place right away.
        DestListBox.Items.Add(lstColumns_All.SelectedItem)
        DestListBox.SelectedIndex = DestListBox.Items.Count - 1

        If DataChanged() Then
            cmdApply.Enabled = True
        Else
            cmdApply.Enabled = False
        End If

    End Function

    ''' <summary>
    ''' Same as MoveToList, but takes the column from lstColumns_BrokenAll, the broken-part master
    ''' list.
    ''' </summary>
    Private Function MoveToList_Broken(ByVal DestListBox As ListBox) As Boolean
        If lstColumns_BrokenAll.SelectedItems.Count = 0 Then Exit Function

        If DestListBox.Items.Count - 1 <> -1 Then
            Dim i As Integer
            For i = 0 To DestListBox.Items.Count - 1
                If lstColumns_BrokenAll.SelectedItem = DestListBox.Items(i) And lstColumns_BrokenAll.SelectedItem <> "<< Space >>" Then
                    MsgBox("Column already exists in this list", MsgBoxStyle.Information, "Notice")
                    Exit Function
                End If
            Next
        End If

        DestListBox.Items.Add(lstColumns_BrokenAll.SelectedItem)
        DestListBox.SelectedIndex = DestListBox.Items.Count - 1

        If DataChanged() Then
            cmdApply.Enabled = True
        Else
            cmdApply.Enabled = False
        End If

    End Function

    ''' <summary>
    ''' Removes the selected column from SourceListBox, keeps a selection in that list, and selects
    ''' the removed name in lstColumns_All. Removing the only remaining item is refused with a
    ''' notice, so a list never becomes empty this way.
    ''' </summary>
    Private Function DeleteFromList(ByVal SourceListBox As ListBox) As Boolean
        If SourceListBox.SelectedItems.Count = 0 Then Exit Function
        If SourceListBox.Items.Count = 1 Then
            MsgBox("At least one column must remain", MsgBoxStyle.Information, "Notice")
            Exit Function
        End If

        Dim nIndex As Integer
        Dim sName As String

        nIndex = SourceListBox.SelectedIndex
        sName = SourceListBox.Text
        SourceListBox.Items.RemoveAt(SourceListBox.SelectedIndex)
        ' After removal the next item slides into nIndex; if the removed item was last, nIndex now
        ' equals the count and the selection steps back one. Example: four items with index 3
        ' selected leave three items, and index 2 is selected.
        If nIndex = SourceListBox.Items.Count Then
            SourceListBox.SelectedIndex = SourceListBox.Items.Count - 1
        Else
            SourceListBox.SelectedIndex = nIndex
        End If
        ' Setting a ListBox's Text selects the item with that text, so the removed column becomes
        ' the master list's selection and lstColumns_All_SelectedIndexChanged updates the move
        ' button.
        Me.lstColumns_All.Text = sName

        If DataChanged() Then
            cmdApply.Enabled = True
        Else
            cmdApply.Enabled = False
        End If

    End Function

    ''' <summary>
    ''' Broken-part counterpart of DeleteFromList; the removed name is selected in
    ''' lstColumns_BrokenAll.
    ''' </summary>
    Private Function DeleteFromList_Broken(ByVal SourceListBox As ListBox) As Boolean
        If SourceListBox.SelectedItems.Count = 0 Then Exit Function
        If SourceListBox.Items.Count = 1 Then
            MsgBox("At least one column must remain", MsgBoxStyle.Information, "Notice")
            Exit Function
        End If

        Dim nIndex As Integer
        Dim sName As String

        nIndex = SourceListBox.SelectedIndex
        sName = SourceListBox.Text
        SourceListBox.Items.RemoveAt(SourceListBox.SelectedIndex)
        If nIndex = SourceListBox.Items.Count Then
            SourceListBox.SelectedIndex = SourceListBox.Items.Count - 1
        Else
            SourceListBox.SelectedIndex = nIndex
        End If
        lstColumns_BrokenAll.Text = sName

        If DataChanged() Then
            cmdApply.Enabled = True
        Else
            cmdApply.Enabled = False
        End If

    End Function

    ''' <summary>
    ''' Moves the selected item one place up by removing it and inserting its text one index higher,
    ''' and keeps it selected. Nothing happens with no selection or when the top item is selected,
    ''' because nTo is then -1. It takes any list box, so the part and broken-part lists share it.
    ''' </summary>
    Private Function MoveUp(ByVal SourceListBox As ListBox) As Boolean
        If SourceListBox.SelectedIndex = -1 Then Exit Function

        Dim nfrom As Integer = SourceListBox.SelectedIndex
        Dim nTo As Integer = nfrom - 1
        Dim sname As String = SourceListBox.Text

        If nTo <> -1 Then
            SourceListBox.Items.RemoveAt(nfrom)
            SourceListBox.Items.Insert(nTo, sname)
            SourceListBox.SelectedIndex = nTo

            If DataChanged() Then
                cmdApply.Enabled = True
            Else
                cmdApply.Enabled = False
            End If
        End If


    End Function

    ''' <summary>
    ''' Moves the selected item one place down in the same way. Example: in [a, b, c] with b
    ''' selected, removing index 1 gives [a, c], inserting at 2 gives [a, c, b], and index 2 is
    ''' selected. The bottom item stays put because nTo would equal the count.
    ''' </summary>
    Private Function MoveDown(ByVal SourceListBox As ListBox) As Boolean
        If SourceListBox.SelectedIndex = -1 Then Exit Function

        Dim nfrom As Integer = SourceListBox.SelectedIndex
        Dim nTo As Integer = nfrom + 1
        Dim sname As String = SourceListBox.Text

        If nTo <> SourceListBox.Items.Count Then
            SourceListBox.Items.RemoveAt(nfrom)
            SourceListBox.Items.Insert(nTo, sname)
            SourceListBox.SelectedIndex = nTo

            If DataChanged() Then
                cmdApply.Enabled = True
            Else
                cmdApply.Enabled = False
            End If
        End If

    End Function

#End Region

#Region "Form Loading"

    ''' <summary>
    ''' Fills the form from stored settings; cmdReset_Click also calls it, which drops any edits not
    ''' yet applied. Each master list gets every known column plus one "&lt;&lt; Space &gt;&gt;"
    ''' entry. The snapshots xPLV.PartListColumns_PartList and xBLV.PartListColumns_PartList are
    ''' rebuilt from the registry before being copied to the screen, so each on-screen list starts
    ''' equal to the snapshot DataChanged compares it with.
    ''' </summary>
    Private Sub frmCustomize_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        lstColumns_All.Items.Clear()
        lstColumns_PartList.Items.Clear()
        lstColumns_PartInfo1.Items.Clear()
        lstColumns_PartInfo2.Items.Clear()

        ' A fresh ListBox replaces the snapshot, so names from an earlier load or reset are not
        ' appended a second time.
        xPLV.PartListColumns_PartList = New ListBox

        For i = 0 To xPLV.PartListColumns_All.Items.Count - 1
            lstColumns_All.Items.Add(xPLV.PartListColumns_All.Items(i))
        Next
        lstColumns_All.Items.Add("<< Space >>")

        ' Reads one value per column of the main form's part list, from RegPLC under the names
        ' "0", "1" and so on; the second argument gives the default for that position when a value
        ' is absent.
        For i = 0 To My.Forms.Main.lstPartList.Columns.Count - 1
            xPLV.PartListColumns_PartList.Items.Add(RegPLC.GetValue(CStr(i), xFunction.Name_DefaultPartListColumns(i)))
        Next

        For i = 0 To My.Forms.Main.lstPartList.Columns.Count - 1
            lstColumns_PartList.Items.Add(xPLV.PartListColumns_PartList.Items(i))
        Next

        ' The info panels are copied from the xPLV lists as they stand, without reading the
        ' registry again here.
        For i = 0 To xPLV.PartListColumns_Info1.Items.Count - 1
            lstColumns_PartInfo1.Items.Add(xPLV.PartListColumns_Info1.Items(i))
        Next

        For i = 0 To xPLV.PartListColumns_Info2.Items.Count - 1
            lstColumns_PartInfo2.Items.Add(xPLV.PartListColumns_Info2.Items(i))
        Next

#Region "Broken Part List"
        lstColumns_BrokenAll.Items.Clear()
        lstColumns_BrokenPartList.Items.Clear()
        lstColumns_BrokenPartInfo1.Items.Clear()
        lstColumns_BrokenPartInfo2.Items.Clear()


        xBLV.PartListColumns_PartList = New ListBox

        For i = 0 To xBLV.PartListColumns_All.Items.Count - 1
            lstColumns_BrokenAll.Items.Add(xBLV.PartListColumns_All.Items(i))
        Next
        lstColumns_BrokenAll.Items.Add("<< Space >>")

        ' The broken-part count comes from xBLV.PartListColumns rather than from a list on the
        ' main form.
        For i = 0 To xBLV.PartListColumns.Count - 1
            xBLV.PartListColumns_PartList.Items.Add(RegBLC.GetValue(CStr(i), xFunction.Name_DefaultBrokenPartListColumns(i)))
        Next

        For i = 0 To xBLV.PartListColumns.Count - 1
            lstColumns_BrokenPartList.Items.Add(xBLV.PartListColumns_PartList.Items(i))
        Next

        For i = 0 To xBLV.PartListColumns_Info1.Items.Count - 1
            lstColumns_BrokenPartInfo1.Items.Add(xBLV.PartListColumns_Info1.Items(i))
        Next

        For i = 0 To xBLV.PartListColumns_Info2.Items.Count - 1
            lstColumns_BrokenPartInfo2.Items.Add(xBLV.PartListColumns_Info2.Items(i))
        Next

#End Region

        ' The saved task mode decides which radio button starts checked.
        If xCS.TaskListStandard = True Then
            rbStandardTaskList.Checked = True
        Else
            rbGroupingTaskList.Checked = True
        End If

        ' Setting these check boxes can raise their CheckedChanged handlers, which write to xNew
        ' and call DataChanged.
        cbAutosizeBrokenPartColumns.Checked = xCS.AutosizeBrokenPartColumns
        cbAutosizePartColumns.Checked = xCS.AutosizePartColumns

        Load_TaskExample()

        ' xNew is set from xCS only after the controls are filled.
        xNew = xCS

        ' Cleared last, so any change event raised during loading still leaves Apply off; through
        ' cmdApply_EnabledChanged this also disables Reset and Cancel.
        cmdApply.Enabled = False
    End Sub
    ''' <summary>
    ''' Draws three sample tasks in lstExample using the saved mode in xCS: a blue high-priority
    ''' task, a black to-do task and a checked green completed task, each placed in its own group
    ''' when the grouped mode is saved. Items and groups are cleared first, so reloading does not
    ''' stack samples.
    ''' </summary>
    Private Sub Load_TaskExample()
        With lstExample
            .Items.Clear()
            .Groups.Clear()
            .ShowGroups = False

            .BeginUpdate()
            If xCS.TaskListStandard Then
                .Items.Add("High Priority Task")
                .Items(0).SubItems.Add("3/18/1984")
                .Items(0).ForeColor = System.Drawing.Color.Blue

                .Items.Add("To-Do Task")
                .Items(1).SubItems.Add("3/18/1984")
                .Items(1).ForeColor = System.Drawing.Color.Black

                .Items.Add("Completed Task")
                .Items(2).SubItems.Add("3/18/1984")
                .Items(2).ForeColor = System.Drawing.Color.Green
                .Items(2).Checked = True
            Else
                .ShowGroups = True
                .Groups.Add("Group0", "High Priority")
                .Groups.Add("Group1", "To-Do")
                .Groups.Add("Group2", "Completed")

                .Items.Add("High Priority Task")
                .Items(0).SubItems.Add("3/18/1984")
                .Items(0).ForeColor = System.Drawing.Color.Blue
                .Items(0).Group = .Groups(0)

                .Items.Add("To-Do Task")
                .Items(1).SubItems.Add("3/18/1984")
                .Items(1).ForeColor = System.Drawing.Color.Black
                .Items(1).Group = .Groups(1)

                .Items.Add("Completed Task")
                .Items(2).SubItems.Add("3/18/1984")
                .Items(2).ForeColor = System.Drawing.Color.Green
                .Items(2).Group = .Groups(2)
                .Items(2).Checked = True
            End If

            .EndUpdate()
        End With
    End Sub
    ''' <summary>
    ''' Same preview as Load_TaskExample, but driven by xNew, so it shows the mode picked on the
    ''' radio buttons before it is applied. Items are matched to groups by position, so the group
    ''' keys do not decide which group an item joins.
    ''' </summary>
    Private Sub Refresh_TaskExample()
        With lstExample
            .Items.Clear()
            .Groups.Clear()
            .ShowGroups = False

            .BeginUpdate()
            If xNew.TaskListStandard Then
                .Items.Add("High Priority Task")
                .Items(0).SubItems.Add("3/18/1984")
                .Items(0).ForeColor = System.Drawing.Color.Blue

                .Items.Add("To-Do Task")
                .Items(1).SubItems.Add("3/18/1984")
                .Items(1).ForeColor = System.Drawing.Color.Black

                .Items.Add("Completed Task")
                .Items(2).SubItems.Add("3/18/1984")
                .Items(2).ForeColor = System.Drawing.Color.Green
                .Items(2).Checked = True
            Else
                .ShowGroups = True
                .Groups.Add("Group1", "High Priority")
                .Groups.Add("Group2", "To-Do")
                .Groups.Add("Group3", "Completed")

                .Items.Add("High Priority Task")
                .Items(0).SubItems.Add("3/18/1984")
                .Items(0).ForeColor = System.Drawing.Color.Blue
                .Items(0).Group = .Groups(0)

                .Items.Add("To-Do Task")
                .Items(1).SubItems.Add("3/18/1984")
                .Items(1).ForeColor = System.Drawing.Color.Black
                .Items(1).Group = .Groups(1)

                .Items.Add("Completed Task")
                .Items(2).SubItems.Add("3/18/1984")
                .Items(2).ForeColor = System.Drawing.Color.Green
                .Items(2).Group = .Groups(2)
                .Items(2).Checked = True
            End If

            .EndUpdate()
        End With
    End Sub


#End Region

#Region "Form Command Buttons"

    ''' <summary>
    ''' Applies pending edits only when Apply is enabled, that is, when the last DataChanged call
    ''' found a change, then closes.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If cmdApply.Enabled Then cmdApply_Click(cmdOK, Nothing)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without saving; the on-screen edits are dropped, and the next load reads the column
    ''' lists from the registry again.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the form from stored settings through the load handler, with a wait cursor shown
    ''' while that runs.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        Me.Cursor = Cursors.WaitCursor
        frmCustomize_Load(cmdReset, Nothing)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves every area flagged by the last DataChanged call and has xAction reload the matching
    ''' views. Both buttons are disabled and repainted first, so they show as greyed while the work
    ''' runs on the UI thread. OK is enabled again at the end, while Apply stays off until the next
    ''' edit.
    ''' </summary>
    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        Me.Cursor = Cursors.WaitCursor

        cmdApply.Enabled = False
        cmdOK.Enabled = False
        cmdOK.Refresh()
        cmdApply.Refresh()
        ' The column lists are written to the registry before xAction reloads the list view.
        If pbPartListChanged Then
            Save_PartListView()
            xAction.Load_PartListView()
        End If
        If pbBrokenPartListChanged Then
            Save_BrokenPartListView()
            xAction.Load_BrokenPartListView()
        End If

        ' Each autosize setting is written to RegOptions and copied into xCS, so later DataChanged
        ' calls compare against the new value.
        If pbAutoSizePartsChanged Then
            RegOptions.SetValue("AutosizePartColumns", xNew.AutosizePartColumns)
            xCS.AutosizePartColumns = xNew.AutosizePartColumns
        End If

        If pbAutoSizeBrokenPartsChanged Then
            RegOptions.SetValue("AutosizeBrokenPartColumns", xNew.AutosizeBrokenPartColumns)
            xCS.AutosizeBrokenPartColumns = xNew.AutosizeBrokenPartColumns
        End If

        If pbTaskListChanged Then Save_TaskListView()


        ' SavingSettings stays True while the views and vehicle data reload, and is cleared once
        ' they finish.
        xActivity.SavingSettings = True

        ' Column autosize runs on its own only when the columns themselves did not change; when
        ' they did, the list view and vehicle data are reloaded instead.
        If pbAutoSizePartsChanged And pbPartListChanged = False Then xAction.AutoSizeColumns_PartList()
        If pbAutoSizeBrokenPartsChanged And pbBrokenPartListChanged = False Then xAction.AutoSizeColumns_BrokenPartList()
        If pbPartListChanged Then xAction.Load_VehicleParts()
        If pbBrokenPartListChanged Then xAction.Load_VehicleBrokenParts()

        If pbTaskListChanged Then
            xAction.Load_TaskListView()
            xAction.Load_VehicleTasks()
        End If

        cmdOK.Enabled = True

        xActivity.SavingSettings = False
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reset and Cancel follow Apply's enabled state, so they can be used only while unapplied
    ''' changes exist.
    ''' </summary>
    Private Sub cmdApply_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApply.EnabledChanged
        cmdReset.Enabled = cmdApply.Enabled
        cmdCancel.Enabled = cmdApply.Enabled
    End Sub

#End Region

#Region "Save Settings"

    ''' <summary>
    ''' Deletes the old values, then writes the three part-column lists to the registry under the
    ''' names "0", "1" and so on. The info panels are trimmed of edge spacers first, which also
    ''' changes the on-screen lists. Each count is stored as the last index, Items.Count - 1, so
    ''' five columns store 4 and an empty panel stores -1.
    ''' </summary>
    Private Sub Save_PartListView()
        Dim i As Integer

        ' Deletion walks the names "0" through ValueCount - 1, the same consecutive index names
        ' this method writes.
        For i = 0 To RegPLC.ValueCount - 1
            RegPLC.DeleteValue(CStr(i))
        Next
        For i = 0 To RegPI1.ValueCount - 1
            RegPI1.DeleteValue(CStr(i))
        Next
        For i = 0 To RegPI2.ValueCount - 1
            RegPI2.DeleteValue(CStr(i))
        Next

        ' Leading and trailing "<< Space >>" entries are trimmed from the side panels before
        ' saving. Example: [Space, A, Space, B, Space] is saved as [A, Space, B], and a panel of
        ' spaces only is saved empty.
        While lstColumns_PartInfo1.Items.Count > 0 AndAlso Not (lstColumns_PartInfo1.Items(0) <> "<< Space >>" And lstColumns_PartInfo1.Items(lstColumns_PartInfo1.Items.Count - 1) <> "<< Space >>")
            If lstColumns_PartInfo1.Items(0) = "<< Space >>" Then lstColumns_PartInfo1.Items.RemoveAt(0)
            If lstColumns_PartInfo1.Items.Count > 0 AndAlso lstColumns_PartInfo1.Items(lstColumns_PartInfo1.Items.Count - 1) = "<< Space >>" Then lstColumns_PartInfo1.Items.RemoveAt(lstColumns_PartInfo1.Items.Count - 1)
        End While

        While lstColumns_PartInfo2.Items.Count > 0 AndAlso Not (lstColumns_PartInfo2.Items(0) <> "<< Space >>" And lstColumns_PartInfo2.Items(lstColumns_PartInfo2.Items.Count - 1) <> "<< Space >>")
            If lstColumns_PartInfo2.Items(0) = "<< Space >>" Then lstColumns_PartInfo2.Items.RemoveAt(0)
            If lstColumns_PartInfo2.Items.Count > 0 AndAlso lstColumns_PartInfo2.Items(lstColumns_PartInfo2.Items.Count - 1) = "<< Space >>" Then lstColumns_PartInfo2.Items.RemoveAt(lstColumns_PartInfo2.Items.Count - 1)
        End While


        For i = 0 To lstColumns_PartList.Items.Count - 1
            RegPLC.SetValue(CStr(i), lstColumns_PartList.Items(i))
        Next
        For i = 0 To lstColumns_PartInfo1.Items.Count - 1
            RegPI1.SetValue(CStr(i), lstColumns_PartInfo1.Items(i))
        Next
        For i = 0 To lstColumns_PartInfo2.Items.Count - 1
            RegPI2.SetValue(CStr(i), lstColumns_PartInfo2.Items(i))
        Next
        RegColumnSettings.SetValue("PartListColumnCount", lstColumns_PartList.Items.Count - 1)
        RegColumnSettings.SetValue("PartInfo1Count", lstColumns_PartInfo1.Items.Count - 1)
        RegColumnSettings.SetValue("PartInfo2Count", lstColumns_PartInfo2.Items.Count - 1)

    End Sub

    ''' <summary>
    ''' Broken-part counterpart of Save_PartListView: the same delete, trim and write steps using
    ''' RegBLC, RegBI1 and RegBI2, with the counts stored under the BrokenPart names.
    ''' </summary>
    Private Sub Save_BrokenPartListView()
        Dim i As Integer

        For i = 0 To RegBLC.ValueCount - 1
            RegBLC.DeleteValue(CStr(i))
        Next
        For i = 0 To RegBI1.ValueCount - 1
            RegBI1.DeleteValue(CStr(i))
        Next
        For i = 0 To RegBI2.ValueCount - 1
            RegBI2.DeleteValue(CStr(i))
        Next

        ' Runs while either end of the panel is a spacer, removing one from each end per pass, and
        ' stops when both ends hold real columns or the panel is empty.
        While lstColumns_BrokenPartInfo1.Items.Count > 0 AndAlso Not (lstColumns_BrokenPartInfo1.Items(0) <> "<< Space >>" And lstColumns_BrokenPartInfo1.Items(lstColumns_BrokenPartInfo1.Items.Count - 1) <> "<< Space >>")
            If lstColumns_BrokenPartInfo1.Items(0) = "<< Space >>" Then lstColumns_BrokenPartInfo1.Items.RemoveAt(0)
            If lstColumns_BrokenPartInfo1.Items.Count > 0 AndAlso lstColumns_BrokenPartInfo1.Items(lstColumns_BrokenPartInfo1.Items.Count - 1) = "<< Space >>" Then lstColumns_BrokenPartInfo1.Items.RemoveAt(lstColumns_BrokenPartInfo1.Items.Count - 1)
        End While

        While lstColumns_BrokenPartInfo2.Items.Count > 0 AndAlso Not (lstColumns_BrokenPartInfo2.Items(0) <> "<< Space >>" And lstColumns_BrokenPartInfo2.Items(lstColumns_BrokenPartInfo2.Items.Count - 1) <> "<< Space >>")
            If lstColumns_BrokenPartInfo2.Items(0) = "<< Space >>" Then lstColumns_BrokenPartInfo2.Items.RemoveAt(0)
            If lstColumns_BrokenPartInfo2.Items.Count > 0 AndAlso lstColumns_BrokenPartInfo2.Items(lstColumns_BrokenPartInfo2.Items.Count - 1) = "<< Space >>" Then lstColumns_BrokenPartInfo2.Items.RemoveAt(lstColumns_BrokenPartInfo2.Items.Count - 1)
        End While

        For i = 0 To lstColumns_BrokenPartList.Items.Count - 1
            RegBLC.SetValue(CStr(i), lstColumns_BrokenPartList.Items(i))
        Next
        For i = 0 To lstColumns_BrokenPartInfo1.Items.Count - 1
            RegBI1.SetValue(CStr(i), lstColumns_BrokenPartInfo1.Items(i))
        Next
        For i = 0 To lstColumns_BrokenPartInfo2.Items.Count - 1
            RegBI2.SetValue(CStr(i), lstColumns_BrokenPartInfo2.Items(i))
        Next
        RegColumnSettings.SetValue("BrokenPartListColumnCount", lstColumns_BrokenPartList.Items.Count - 1)
        RegColumnSettings.SetValue("BrokenPartInfo1Count", lstColumns_BrokenPartInfo1.Items.Count - 1)
        RegColumnSettings.SetValue("BrokenPartInfo2Count", lstColumns_BrokenPartInfo2.Items.Count - 1)

    End Sub

    ''' <summary>
    ''' Writes the pending task mode to RegOptions and updates xCS from the radio button; the radio
    ''' click handlers keep xNew.TaskListStandard in step with that button.
    ''' </summary>
    Private Sub Save_TaskListView()

        RegOptions.SetValue("TaskListStandard", xNew.TaskListStandard)
        xCS.TaskListStandard = rbStandardTaskList.Checked

    End Sub

#End Region

#Region "Task View Control"

    ''' <summary>
    ''' Switches the pending mode to the standard list and redraws the preview; clicking the mode
    ''' that is already active returns early without touching Apply or the preview.
    ''' </summary>
    Private Sub rbStandardTaskList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbStandardTaskList.Click
        If xNew.TaskListStandard = True Then Exit Sub
        xNew.TaskListStandard = True
        If DataChanged() Then
            cmdApply.Enabled = True
        Else
            cmdApply.Enabled = False
        End If
        Refresh_TaskExample()
    End Sub

    ''' <summary>
    ''' Grouped counterpart of rbStandardTaskList_Click.
    ''' </summary>
    Private Sub rbGroupingTaskList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGroupingTaskList.Click
        If xNew.TaskListStandard = False Then Exit Sub
        xNew.TaskListStandard = False
        If DataChanged() Then
            cmdApply.Enabled = True
        Else
            cmdApply.Enabled = False
        End If
        Refresh_TaskExample()
    End Sub

#End Region

#Region "Part List Control"

    ''' <summary>
    ''' Copies the check box into xNew and recomputes Apply; checking it back to the saved value
    ''' disables Apply again.
    ''' </summary>
    Private Sub cbAutosizePartColumns_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAutosizePartColumns.CheckedChanged
        xNew.AutosizePartColumns = cbAutosizePartColumns.Checked
        If DataChanged() Then
            cmdApply.Enabled = True
        Else
            cmdApply.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Broken-part counterpart of cbAutosizePartColumns_CheckedChanged, writing
    ''' xNew.AutosizeBrokenPartColumns.
    ''' </summary>
    Private Sub cbAutosizeBrokenPartColumns_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAutosizeBrokenPartColumns.CheckedChanged
        xNew.AutosizeBrokenPartColumns = cbAutosizeBrokenPartColumns.Checked
        If DataChanged() Then
            cmdApply.Enabled = True
        Else
            cmdApply.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' While "&lt;&lt; Space &gt;&gt;" is selected, the button for the main part list is disabled,
    ''' so the spacer cannot be sent there by that button; the info panel buttons stay enabled.
    ''' </summary>
    Private Sub lstColumns_All_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstColumns_All.SelectedIndexChanged
        If lstColumns_All.Text = "<< Space >>" Then
            cmdMoveTo_PartList.Enabled = False
        Else
            cmdMoveTo_PartList.Enabled = True
        End If
    End Sub

    Private Sub lstColumns_BrokenAll_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstColumns_BrokenAll.SelectedIndexChanged
        If lstColumns_BrokenAll.Text = "<< Space >>" Then
            cmdMoveTo_BrokenPartList.Enabled = False
        Else
            cmdMoveTo_BrokenPartList.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each handler here passes its own target list box to the shared helpers, so the move, delete
    ''' and reorder rules sit in one place for each master list.
    ''' </summary>
    Private Sub cmdMoveTo_PartList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveTo_PartList.Click
        Call MoveToList(Me.lstColumns_PartList)
    End Sub

    Private Sub cmdMoveTo_PartInfo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveTo_PartInfo1.Click
        Call MoveToList(Me.lstColumns_PartInfo1)
    End Sub

    Private Sub cmdMoveTo_PartInfo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveTo_PartInfo2.Click
        Call MoveToList(Me.lstColumns_PartInfo2)
    End Sub

    Private Sub cmdDeleteFrom_PartList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteFrom_PartList.Click
        Call DeleteFromList(Me.lstColumns_PartList)
    End Sub

    Private Sub cmdDeleteFrom_PartInfo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteFrom_PartInfo1.Click
        Call DeleteFromList(Me.lstColumns_PartInfo1)
    End Sub

    Private Sub cmdDeleteFrom_PartInfo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteFrom_PartInfo2.Click
        Call DeleteFromList(Me.lstColumns_PartInfo2)
    End Sub

    Private Sub cmdItemUp_PartList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemUp_PartList.Click
        Call MoveUp(Me.lstColumns_PartList)
    End Sub

    Private Sub cmdItemUp_PartInfo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemUp_PartInfo1.Click
        Call MoveUp(Me.lstColumns_PartInfo1)
    End Sub

    Private Sub cmdItemUp_PartInfo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemUp_PartInfo2.Click
        Call MoveUp(Me.lstColumns_PartInfo2)
    End Sub

    Private Sub cmdItemDown_PartList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemDown_PartList.Click
        Call MoveDown(Me.lstColumns_PartList)
    End Sub

    Private Sub cmdItemDown_PartInfo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemDown_PartInfo1.Click
        Call MoveDown(Me.lstColumns_PartInfo1)
    End Sub

    Private Sub cmdItemDown_PartInfo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemDown_PartInfo2.Click
        Call MoveDown(Me.lstColumns_PartInfo2)
    End Sub

#End Region

#Region "Broken Part List Control"

    ''' <summary>
    ''' Move and delete go through the _Broken helpers, which read lstColumns_BrokenAll, while up
    ''' and down reuse MoveUp and MoveDown because those touch only the list passed in.
    ''' </summary>
    Private Sub cmdMoveTo_BrokenPartList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveTo_BrokenPartList.Click
        Call MoveToList_Broken(Me.lstColumns_BrokenPartList)
    End Sub

    Private Sub cmdMoveTo_BrokenPartInfo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveTo_BrokenPartInfo1.Click
        Call MoveToList_Broken(Me.lstColumns_BrokenPartInfo1)
    End Sub

    Private Sub cmdMoveTo_BrokenPartInfo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveTo_BrokenPartInfo2.Click
        Call MoveToList_Broken(Me.lstColumns_BrokenPartInfo2)
    End Sub


    Private Sub cmdDeleteFrom_BrokenPartList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteFrom_BrokenPartList.Click
        Call DeleteFromList_Broken(Me.lstColumns_BrokenPartList)
    End Sub

    Private Sub cmdDeleteFrom_BrokenPartInfo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteFrom_BrokenPartInfo1.Click
        Call DeleteFromList_Broken(Me.lstColumns_BrokenPartInfo1)
    End Sub

    Private Sub cmdDeleteFrom_BrokenPartInfo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteFrom_BrokenPartInfo2.Click
        Call DeleteFromList_Broken(Me.lstColumns_BrokenPartInfo2)
    End Sub

    Private Sub cmdItemUp_BrokenPartList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemUp_BrokenPartList.Click
        Call MoveUp(Me.lstColumns_BrokenPartList)
    End Sub

    Private Sub cmdItemUp_BrokenPartInfo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemUp_BrokenPartInfo1.Click
        Call MoveUp(Me.lstColumns_BrokenPartInfo1)
    End Sub

    Private Sub cmdItemUp_BrokenPartInfo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemUp_BrokenPartInfo2.Click
        Call MoveUp(Me.lstColumns_BrokenPartInfo2)
    End Sub

    Private Sub cmdItemDown_BrokenPartList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemDown_BrokenPartList.Click
        Call MoveDown(Me.lstColumns_BrokenPartList)
    End Sub

    Private Sub cmdItemDown_BrokenPartInfo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemDown_BrokenPartInfo1.Click
        Call MoveDown(Me.lstColumns_BrokenPartInfo1)
    End Sub

    Private Sub cmdItemDown_BrokenPartInfo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemDown_BrokenPartInfo2.Click
        Call MoveDown(Me.lstColumns_BrokenPartInfo2)
    End Sub

#End Region

End Class
