' Lists broken parts in lstPartList and shows the selected part's fields in two detail lists,
' lstPartInfo and lstPartInfo2; toolbar buttons and a context menu for adding, editing, copying,
' deleting, restoring and replacing parts all lead to the same handlers. The selection drives the
' form. With one item selected, the part's DataRow is found in the "BrokenParts" table by the
' item's Tag, cached in xBP by Get_Part and rendered into both detail lists. With several
' selected, cmdValueParts is shown instead, and it totals their Price and Value cells. A
' quick-find bar runs prefix or substring searches, either stepping through single hits or
' selecting all hits, and can clone hits into lstResults, which slides open above the list. Column
' order and widths are mirrored onto lstResults and stored through RegBLC and RegBLC_Sizes, and
' many handlers return early while the shared flag pbDeleteInProgress is set.
Partial Public Class frmPartsBroken
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set by lstPartList_ColumnReordered and read by TimerSaveColumnSizes_Tick, which rewrites the
    ''' stored column order only while this is True and then clears it.
    ''' </summary>
    Dim PartListReorder As Boolean
    ''' <summary>
    ''' True when the last reorder moved a column into or out of display position 0; the timer tick
    ''' then calls LoadSettings and Load_VehicleBrokenParts and clears it.
    ''' </summary>
    Dim FirstHeader As Boolean
    Dim PartSelectionCount As Integer = 0
    ''' <summary>
    ''' Index of the last clicked header. It starts at 0, and psPartListSortOrder starts at
    ''' SortOrder.None (the enum's zero value), so a first click on column 0 takes the same-column
    ''' branch, finds None and moves to Ascending.
    ''' </summary>
    Dim psPartListSortColumn As Integer
    Dim psPartListSortOrder As SortOrder

    Private Sub frmPartsBroken_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing by the user only hides the form, so this instance and its fields (sort column,
        ' search text and positions, cached part) stay alive between showings. An application
        ' exit or a Windows shutdown closes it.
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        ' Setting Cancel is what stops the close; calling Hide alone would not keep the form from
        ' closing.
        e.Cancel = True
        Me.Hide()
    End Sub

    Private Sub frmPartsBroken_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' lstResults starts collapsed. Expand_QuickFind and Collapse_QuickFind treat heights 110
        ' and 0 as their end states and return at once when the list is already there.
        lstResults.Height = 0
    End Sub
    Private Sub frmPartsBroken_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Errors from any assignment below are ignored and the next line still runs, so one
        ' failing size does not stop the rest of the layout.
        On Error Resume Next
        ' The group box fills the form, leaving 20 px on the right and 196 px at the bottom for
        ' GroupBox5, which is placed 6 px below it. Example: form 800 by 600 with gbPartlist at
        ' (10, 40) gives width 770, height 364, and GroupBox5.Top = 40 + 364 + 6 = 410.
        gbPartlist.Width = Me.Width - gbPartlist.Left - 20
        gbPartlist.Height = Me.Height - gbPartlist.Top - 196
        GroupBox5.Width = gbPartlist.Width
        GroupBox5.Top = gbPartlist.Top + gbPartlist.Height + 6
        ' lstPartList is inset by its own Left on both sides, so Left 6 in a 770 px group gives
        ' 758 px. lstResults and ToolStrip2 copy that width so they line up with it.
        lstPartList.Width = gbPartlist.Width - (lstPartList.Left * 2)
        lstResults.Width = lstPartList.Width
        ' This uses lstPartList.Top, which the quick-find expand and collapse code moves, so the
        ' list's bottom stays 6 px above the group edge whether or not results are showing.
        lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
        ToolStrip2.Width = lstPartList.Width
        ' Each detail list takes half of GroupBox5 less 10 px, and the second starts 8 px right of
        ' the first. Example: width 770 gives 375 px each, and lstPartInfo2.Left =
        ' lstPartInfo.Left + 383.
        lstPartInfo.Width = (GroupBox5.Width * 0.5) - 10
        lstPartInfo2.Width = (GroupBox5.Width * 0.5) - 10
        lstPartInfo2.Left = lstPartInfo.Left + lstPartInfo.Width + 8
        ' Centering is only offered in the Normal window state. tsbCenterScreen_Click checks the
        ' same condition.
        If Me.WindowState <> FormWindowState.Normal Then
            tsbCenterScreen.Enabled = False
        Else
            tsbCenterScreen.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' An empty selection cancels the menu. With more than one item, Edit, Copy and Restore/Replace
    ''' are disabled because they act on a single part. Delete is switched on only in the
    ''' single-item branch.
    ''' </summary>
    Private Sub mnuPartListMenu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles PartListMenu.Opening
        If lstPartList.SelectedItems.Count = 0 Then e.Cancel = True
        If lstPartList.SelectedItems.Count > 1 Then
            mnuPart_Edit.Enabled = False
            mnuPart_Copy.Enabled = False
            mnuPart_Broken.Enabled = False
        Else
            mnuPart_Edit.Enabled = True
            mnuPart_Copy.Enabled = True
            mnuPart_Broken.Enabled = True
            mnuPart_Delete.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' The menu items forward to the toolbar handlers with Me and Nothing, so the same guards on
    ''' pbDeleteInProgress and the busy cursor apply to both routes.
    ''' </summary>
    Private Sub mnuPartEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPart_Edit.Click
        tsbEditPart_Click(Me, Nothing)
    End Sub
    Private Sub mnuPartCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPart_Copy.Click
        tsbCopyPart_Click(Me, Nothing)
    End Sub
    Private Sub mnuRestorePart2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRestorePart2.Click
        mnuRestorePart_Click(Me, Nothing)
    End Sub
    Private Sub mnuReplacePart2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReplacePart2.Click
        mnuReplacePart_Click(Me, Nothing)
    End Sub
    Private Sub mnuPartDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPart_Delete.Click
        tsbDeletePart_Click(Me, Nothing)
    End Sub
    ''' <summary>
    ''' Empties both detail lists, resets their value column to 60 px (Get_Part autosizes it to
    ''' content afterwards) and hides cmdValueParts. Nothing happens during a delete or before
    ''' pbStartupComplete. When both lists are already empty, the button is left as it is. Errors
    ''' are ignored.
    ''' </summary>
    Public Sub Clear_PartInfo()
        On Error Resume Next
        If pbDeleteInProgress = True Or pbStartupComplete = False Then Exit Sub
        If lstPartInfo.Items.Count > 0 Or lstPartInfo2.Items.Count > 0 Then
            lstPartInfo.Items.Clear()
            lstPartInfo.Columns.Item(1).Width = 60
            lstPartInfo2.Items.Clear()
            lstPartInfo2.Columns.Item(1).Width = 60
            cmdValueParts.Visible = False
        End If
    End Sub
    Public Sub lstPartList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPartList.Click
    End Sub

    ''' <summary>
    ''' Reached by a mouse double-click or by Enter through lstPartList_KeyDown. It opens the edit
    ''' dialog only for exactly one selected part.
    ''' </summary>
    Private Sub lstPartList_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPartList.DoubleClick
        If lstPartList.SelectedItems.Count <> 1 Or pbDeleteInProgress = True Then Exit Sub
        tsbEditPart_Click(Me, Nothing)
    End Sub

    ''' <summary>
    ''' ListView raises this once for each item whose selection changes, so a multi-select can run
    ''' it several times; each run looks at the current SelectedItems count. When nothing is
    ''' selected this handler does nothing, and MouseMove and SelectedIndexChanged handle that
    ''' state.
    ''' </summary>
    Private Sub lstPartList_ItemSelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles lstPartList.ItemSelectionChanged
        If pbDeleteInProgress = True Then Exit Sub
        If lstPartList.SelectedItems.Count = 1 Then
            If cmdValueParts.Visible = True Then cmdValueParts.Visible = False
            Clear_PartInfo()
            ' Tag holds the part ID. Get_Part runs when that ID differs from the cached xBP.ID or
            ' when pbResetPartMemory asks for a reload, and it refreshes the cache. Otherwise
            ' Get_SamePart redraws the details from the same ID without touching xBP.
            If xBP.ID <> lstPartList.SelectedItems.Item(0).Tag Or pbResetPartMemory = True Then
                Call Get_Part(lstPartList.SelectedItems.Item(0).Tag)
                ' Cleared after a reload, so later selections of the same part take the cached
                ' path again.
                pbResetPartMemory = False
            Else
                Call Get_SamePart(lstPartList.SelectedItems.Item(0).Tag)
            End If
        End If
        ' For several selected items the details are cleared and cmdValueParts is offered; the
        ' totals are only computed when it is clicked.
        If lstPartList.SelectedItems.Count > 1 Then
            Clear_PartInfo()
            If cmdValueParts.Visible = False Then cmdValueParts.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Keeps the toolbar in step with the selection. Edit, Copy and Restore/Replace need exactly
    ''' one item, and Delete needs at least one. Each Enabled property is written only when its
    ''' value differs.
    ''' </summary>
    Public Sub lstPartList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPartList.SelectedIndexChanged
        If pbDeleteInProgress = True Then Exit Sub
        If lstPartList.SelectedItems.Count > 1 Then
            If tsbPart_Edit.Enabled = True Then tsbPart_Edit.Enabled = False
            If tsbPart_Copy.Enabled = True Then tsbPart_Copy.Enabled = False
            If tsbPart_Broken.Enabled = True Then tsbPart_Broken.Enabled = False
            If tsbPart_Delete.Enabled = False Then tsbPart_Delete.Enabled = True
        ElseIf lstPartList.SelectedItems.Count = 1 Then
            If tsbPart_Edit.Enabled = False Then tsbPart_Edit.Enabled = True
            If tsbPart_Copy.Enabled = False Then tsbPart_Copy.Enabled = True
            If tsbPart_Broken.Enabled = False Then tsbPart_Broken.Enabled = True
            If tsbPart_Delete.Enabled = False Then tsbPart_Delete.Enabled = True
        ElseIf lstPartList.SelectedItems.Count = 0 Then
            If tsbPart_Edit.Enabled = True Then tsbPart_Edit.Enabled = False
            If tsbPart_Copy.Enabled = True Then tsbPart_Copy.Enabled = False
            If tsbPart_Broken.Enabled = True Then tsbPart_Broken.Enabled = False
            If tsbPart_Delete.Enabled = True Then tsbPart_Delete.Enabled = False
        End If
    End Sub
    Private Sub lstPartList_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstPartList.ColumnClick
        ' Clicks are ignored on an empty list or while a delete runs.
        If lstPartList.Items.Count = 0 Then Exit Sub
        If pbDeleteInProgress = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' Clicking the same column again flips between Ascending and Descending. A click on a
        ' different column records that column and starts at Ascending. Example: column 2
        ' Ascending, column 2 again gives Descending, then column 4 gives Ascending.
        If IsNothing(psPartListSortColumn) Then
            psPartListSortOrder = SortOrder.Ascending
            psPartListSortColumn = e.Column
        ElseIf psPartListSortColumn = e.Column Then
            If psPartListSortOrder = SortOrder.Ascending Then
                psPartListSortOrder = SortOrder.Descending
            Else
                psPartListSortOrder = SortOrder.Ascending
            End If
        Else
            psPartListSortOrder = SortOrder.Ascending
            psPartListSortColumn = e.Column
        End If
        Dim lv As ListView = CType(sender, ListView)
        ' Assigning a comparer makes the ListView sort at once, using the clicked column and the
        ' chosen order. The sorter is then removed, so items added later are not placed by this
        ' comparer.
        lv.ListViewItemSorter = New ListViewItemComparer(e.Column, psPartListSortOrder)
        lv.ListViewItemSorter = Nothing
        ' After the sort, the first selected part is scrolled back into view.
        If lv.SelectedItems.Count > 0 Then lv.EnsureVisible(lv.SelectedItems.Item(0).Index)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lstPartList_ColumnReordered(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnReorderedEventArgs) Handles lstPartList.ColumnReordered
        ' Skipped during a delete and while view settings are being loaded.
        If pbDeleteInProgress = True Or xActivity.LoadingViewSettings = True Then Exit Sub
        FirstHeader = False
        PartListReorder = True
        ' Example: dragging the column at display position 3 to position 0, or moving position 0
        ' to position 2, sets FirstHeader, so the timer tick reloads settings and the part list.
        If e.NewDisplayIndex = 0 Or e.OldDisplayIndex = 0 Then FirstHeader = True
        ' lstResults gets the same display position, so its columns stay aligned with lstPartList.
        lstResults.Columns.Item(e.Header.Index).DisplayIndex = e.NewDisplayIndex
        ' The reorder event is raised before the list applies the new DisplayIndex values. Saving
        ' is therefore left to the timer tick, which reads them once they are in place.
        TimerSaveColumnSizes.Enabled = True
    End Sub
    Private Sub lstPartList_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles lstPartList.ColumnWidthChanging
        If xActivity.LoadingViewSettings Then Exit Sub
        ' While the user drags a header, lstResults follows the new width live. ColumnWidthChanged
        ' then settles the final width and stores it.
        lstResults.Columns.Item(e.ColumnIndex).Width = e.NewWidth
    End Sub
    Public Sub lstPartList_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles lstPartList.ColumnWidthChanged
        If xActivity.LoadingViewSettings Then Exit Sub
        lstResults.Columns.Item(e.ColumnIndex).Width = lstPartList.Columns.Item(e.ColumnIndex).Width
        ' Widths are stored only after startup, when automatic column sizing is off and no
        ' settings save is running. Each column's width is written under its header text, so two
        ' columns with the same text share one entry.
        If pbStartupComplete = True And xCS.AutosizeBrokenPartColumns = False And xActivity.SavingSettings = False Then
            If lstPartList.Columns.Count = 0 Then Exit Sub
            Dim i As Integer
            For i = 0 To lstPartList.Columns.Count - 1
                RegBLC_Sizes.SetValue(lstPartList.Columns.Item(i).Text, lstPartList.Columns.Item(i).Width)
            Next
        End If
    End Sub
    Private Sub lstPartList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstPartList.KeyDown
        If pbDeleteInProgress = True Then Exit Sub
        ' F3 repeats the search when the find bar is showing; otherwise it acts like the Find
        ' split button and toggles the bar.
        If e.KeyCode = Keys.F3 Then
            If tsbFind.Visible = True Then tsbFind_Click(Me, Nothing) Else tsbFindPart_ButtonClick(Me, Nothing)
        End If
        ' Space runs lstPartList_Click and Enter opens the edit dialog for one selected part. Up
        ' and Down clear the details before the selection moves, and ItemSelectionChanged fills
        ' them again for the new item.
        If lstPartList.SelectedItems.Count = 1 And e.KeyCode = Keys.Space Then
            lstPartList_Click(Me, Nothing)
        ElseIf lstPartList.SelectedItems.Count = 1 And e.KeyCode = Keys.Enter Then
            lstPartList_DoubleClick(Me, Nothing)
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            Clear_PartInfo()
        End If
    End Sub
    Public Sub lstPartList_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstPartList.MouseMove
        If pbDeleteInProgress = True Then Exit Sub
        ' With nothing selected, this clears the details and disables the part buttons, the same
        ' end state as the zero-selection branch of SelectedIndexChanged.
        If lstPartList.SelectedItems.Count = 0 Then
            Clear_PartInfo()
            If tsbPart_Edit.Enabled = True Then tsbPart_Edit.Enabled = False
            If tsbPart_Copy.Enabled = True Then tsbPart_Copy.Enabled = False
            If tsbPart_Broken.Enabled = True Then tsbPart_Broken.Enabled = False
            If tsbPart_Delete.Enabled = True Then tsbPart_Delete.Enabled = False
        End If
    End Sub
    Private Sub lstPartList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPartList.Resize
        ToolStrip2.Width = lstPartList.Width
    End Sub
    Private Sub lstPartList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstPartList.KeyUp
        If pbDeleteInProgress = True Then Exit Sub
        ' After keyboard navigation with the arrows, Home or End, this runs lstPartList_Click for
        ' the newly focused item.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.End Then
            lstPartList_Click(Me, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Caches the part in xBP through SavePartItem_ToMemory and then builds both detail lists from
    ''' the field names in xBLV.PartListColumns_Info1 and PartListColumns_Info2. Each name becomes a
    ''' row "Name:", and the value from GetBrokenPartItem with last argument 0 goes in the second
    ''' column.
    ''' </summary>
    Private Sub Get_Part(ByVal intPartID As Integer)
        If lstPartList.SelectedItems.Count <> 1 Then Exit Sub
        Me.Cursor = Cursors.AppStarting
        Dim Row As DataRow, InfoItem As ListViewItem, LV As ListView, n As Integer
        ' Rows.Find looks the ID up by the table's primary key and returns Nothing when no row has
        ' that ID.
        Row = DB.Tables("BrokenParts").Rows.Find(intPartID)
        LV = lstPartInfo
        Clear_PartInfo()
        SavePartItem_ToMemory(Row)
        For n = 0 To xBLV.PartListColumns_Info1.Items.Count - 1
            InfoItem = New ListViewItem
            InfoItem.Text = xBLV.PartListColumns_Info1.Items.Item(n) & ":"
            ' A "<< Space >>" entry becomes a blank spacer row with no value. Example: entries
            ' "Name", "<< Space >>", "Price" give the rows "Name:", a blank row, then "Price:".
            If InfoItem.Text = "<< Space >>:" Then
                InfoItem.Text = ""
            Else
                InfoItem.SubItems.Add(GetBrokenPartItem(Row, xBLV.PartListColumns_Info1.Items.Item(n), 0))
                ' Continue For skips the Add, so a field whose value is empty or "None" leaves no
                ' row. The value is fetched again for each comparison.
                If GetBrokenPartItem(Row, xBLV.PartListColumns_Info1.Items.Item(n), 0) = "" Or GetBrokenPartItem(Row, xBLV.PartListColumns_Info1.Items.Item(n), 0) = "None" Then Continue For
            End If
            LV.Items.Add(InfoItem)
        Next
        For n = 0 To xBLV.PartListColumns_Info2.Items.Count - 1
            InfoItem = New ListViewItem
            InfoItem.Text = xBLV.PartListColumns_Info2.Items.Item(n) & ":"
            If InfoItem.Text = "<< Space >>:" Then
                InfoItem.Text = ""
            Else
                InfoItem.SubItems.Add(GetBrokenPartItem(Row, xBLV.PartListColumns_Info2.Items.Item(n), 0))
                If GetBrokenPartItem(Row, xBLV.PartListColumns_Info2.Items.Item(n), 0) = "" Or GetBrokenPartItem(Row, xBLV.PartListColumns_Info2.Items.Item(n), 0) = "None" Then Continue For
            End If
            lstPartInfo2.Items.Add(InfoItem)
        Next
        ' Spacer rows at the first and last position are removed, one at each end. Example: blank,
        ' "Name:", blank leaves only "Name:"; two blanks at the start would leave one.
        If lstPartInfo.Items.Count > 0 Then If lstPartInfo.Items.Item(0).Text = "" Then lstPartInfo.Items.Item(0).Remove()
        If lstPartInfo.Items.Count > 0 Then If lstPartInfo.Items.Item(lstPartInfo.Items.Count - 1).Text = "" Then lstPartInfo.Items.Item(lstPartInfo.Items.Count - 1).Remove()
        If lstPartInfo2.Items.Count > 0 Then If lstPartInfo2.Items.Item(0).Text = "" Then lstPartInfo2.Items.Item(0).Remove()
        If lstPartInfo2.Items.Count > 0 Then If lstPartInfo2.Items.Item(lstPartInfo2.Items.Count - 1).Text = "" Then lstPartInfo2.Items.Item(lstPartInfo2.Items.Count - 1).Remove()
        ' The value column grows to fit its longest text. Clear_PartInfo sets it back to 60 px
        ' before the next fill.
        lstPartInfo.Columns.Item(1).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
        lstPartInfo2.Columns.Item(1).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
        LV = Nothing
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Differs from Get_Part only in three ways: it does not call SavePartItem_ToMemory, it passes
    ''' 1 as the last GetBrokenPartItem argument, and it leaves the cursor alone. xBP keeps what
    ''' Get_Part stored for this ID.
    ''' </summary>
    Private Sub Get_SamePart(ByVal intPartID As Integer) 'Same as above but holds current part in memory
        If lstPartList.SelectedItems.Count <> 1 Then Exit Sub
        Dim Row As DataRow, InfoItem As ListViewItem, LV As ListView, n As Integer
        Row = DB.Tables("BrokenParts").Rows.Find(intPartID)
        LV = lstPartInfo
        Clear_PartInfo()
        For n = 0 To xBLV.PartListColumns_Info1.Items.Count - 1
            InfoItem = New ListViewItem
            InfoItem.Text = xBLV.PartListColumns_Info1.Items.Item(n) & ":"
            If InfoItem.Text = "<< Space >>:" Then
                InfoItem.Text = ""
            Else
                InfoItem.SubItems.Add(GetBrokenPartItem(Row, xBLV.PartListColumns_Info1.Items.Item(n), 1))
                If GetBrokenPartItem(Row, xBLV.PartListColumns_Info1.Items.Item(n), 1) = "" Or GetBrokenPartItem(Row, xBLV.PartListColumns_Info1.Items.Item(n), 1) = "None" Then Continue For
            End If
            LV.Items.Add(InfoItem)
        Next
        For n = 0 To xBLV.PartListColumns_Info2.Items.Count - 1
            InfoItem = New ListViewItem
            InfoItem.Text = xBLV.PartListColumns_Info2.Items.Item(n) & ":"
            If InfoItem.Text = "<< Space >>:" Then
                InfoItem.Text = ""
            Else
                InfoItem.SubItems.Add(GetBrokenPartItem(Row, xBLV.PartListColumns_Info2.Items.Item(n), 1))
                If GetBrokenPartItem(Row, xBLV.PartListColumns_Info2.Items.Item(n), 1) = "" Or GetBrokenPartItem(Row, xBLV.PartListColumns_Info2.Items.Item(n), 1) = "None" Then Continue For
            End If
            lstPartInfo2.Items.Add(InfoItem)
        Next
        If lstPartInfo.Items.Count > 0 Then If lstPartInfo.Items.Item(0).Text = "" Then lstPartInfo.Items.Item(0).Remove()
        If lstPartInfo.Items.Count > 0 Then If lstPartInfo.Items.Item(lstPartInfo.Items.Count - 1).Text = "" Then lstPartInfo.Items.Item(lstPartInfo.Items.Count - 1).Remove()
        If lstPartInfo2.Items.Count > 0 Then If lstPartInfo2.Items.Item(0).Text = "" Then lstPartInfo2.Items.Item(0).Remove()
        If lstPartInfo2.Items.Count > 0 Then If lstPartInfo2.Items.Item(lstPartInfo2.Items.Count - 1).Text = "" Then lstPartInfo2.Items.Item(lstPartInfo2.Items.Count - 1).Remove()
        lstPartInfo.Columns.Item(1).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
        lstPartInfo2.Columns.Item(1).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
        LV = Nothing
    End Sub
    ''' <summary>
    ''' Copies the row into the shared structure xBP field by field. Because errors resume at the
    ''' next line, a field whose assignment fails, for example a DBNull into a typed member, keeps
    ''' the default value from the reset.
    ''' </summary>
    Public Sub SavePartItem_ToMemory(ByRef Row As DataRow)
        On Error Resume Next
        'Zero out the Part Struct
        xBP = Nothing
        xBP.ID = Row.Item("ID")
        xBP.Vehicle = Row.Item("Vehicle")
        xBP.Name = Row.Item("PartName")
        xBP.Description = Row.Item("Description")
        xBP.Category = Row.Item("PartType")
        xBP.Manufacturer = Row.Item("Manufacturer")
        xBP.Vendor = Row.Item("Vendor")
        xBP.PartNumber = Row.Item("PartNumber")
        xBP.Price = Row.Item("Price")
        xBP.Value = Row.Item("Value")
        xBP.Condition = Row.Item("Condition")
        xBP.DateInstalled = Row.Item("DateInstalled")
        xBP.DateBroken = Row.Item("DateBroken")
        ' Age comes from PartAge applied to the install date and the broken date.
        xBP.Age = PartAge(Row.Item("DateInstalled"), Row.Item("DateBroken"))
        xBP.StartingMileage = Row.Item("StartingMileage")
        xBP.EndingMileage = Row.Item("EndingMileage")
        xBP.HasWarranty = Row.Item("HasWarranty")
        xBP.HasDuration = Row.Item("HasDuration")
        ' Duration fields are set only for parts with a duration. MilesRemaining is the duration
        ' minus the miles driven since install. Example: Duration 30000, xCV.CurrentMileage 85000
        ' and StartingMileage 70000 give 30000 - 15000 = 15000.
        If Row.Item("HasDuration") = True Then
            xBP.Duration = Row.Item("Duration")
            xBP.MilesRemaining = Row.Item("Duration") - (xCV.CurrentMileage - Row.Item("StartingMileage"))
        End If
        ' Warranty fields are set only when HasWarranty is True. The remaining time comes from
        ' WarrantyLeft applied to the purchase date and the warranty value.
        If Row.Item("HasWarranty") = True Then
            xBP.DatePurchased = Row.Item("DatePurchased")
            xBP.Warranty = Row.Item("Warranty")
            xBP.WarrantyTimeRemaining = WarrantyLeft(Row.Item("DatePurchased"), Row.Item("Warranty"))
        End If
        xBP.Notes = Row.Item("Notes")
        xBP.Other = Row.Item("Other")
        ' Warning is read only for parts that have a duration; otherwise it keeps its reset value.
        If xBP.HasDuration = True Then xBP.Warning = Row.Item("Warning")
        ' Created and Modified are checked for DBNull explicitly, so a missing stamp leaves the
        ' default in xBP.
        If IsDBNull(Row.Item("Created")) = False Then xBP.Created = Row.Item("Created")
        If IsDBNull(Row.Item("Modified")) = False Then xBP.Modified = Row.Item("Modified")
    End Sub
    Private Sub lstPartInfo_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPartInfo.Resize
        On Error Resume Next
        ' The label column takes half the list width and the value column gets the rest. Example:
        ' a 375 px list gives a 187 px label column. lstPartInfo2_Resize does the same for the
        ' second list.
        lstPartInfo.Columns(0).Width = lstPartInfo.Width * 0.5
    End Sub
    Private Sub lstPartInfo2_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPartInfo2.Resize
        lstPartInfo2.Columns(0).Width = lstPartInfo2.Width * 0.5
    End Sub
    Private Sub ValueSelectedParts()
        If pbDeleteInProgress = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' 1000 stands for "column not present"; the loop below replaces it with the real index
        ' when a header named "Price" or "Value" exists.
        Dim n As Integer = 0, PriceColumn As Integer = 1000, ValueColumn As Integer = 1000, TotalValue As Single = 0, TotalPrice As Single = 0
        'Check if price and value columns exist. Save column id.
        For n = 0 To lstPartList.Columns.Count - 1
            If lstPartList.Columns(n).Text = "Price" Then PriceColumn = n
            If lstPartList.Columns(n).Text = "Value" Then ValueColumn = n
        Next
        For n = 0 To lstPartList.SelectedItems.Count - 1
            ' Totals are summed from the displayed cell text of the selected items. CSng raises an
            ' exception when a cell's text cannot be read as a number.
            If PriceColumn <> 1000 Then TotalPrice = TotalPrice + CSng(lstPartList.SelectedItems.Item(n).SubItems.Item(PriceColumn).Text)
            If ValueColumn <> 1000 Then TotalValue = TotalValue + CSng(lstPartList.SelectedItems.Item(n).SubItems.Item(ValueColumn).Text)
        Next
        Clear_PartInfo()
        ' The first row shows the count, for example 1234 as "1,234 Parts Selected". A blank row
        ' follows whenever either total will be shown, so the price row, when present, is always
        ' at index 2.
        lstPartInfo.Items.Add(Format(lstPartList.SelectedItems.Count, "###,##0") & " Parts Selected")
        If PriceColumn <> 1000 Or ValueColumn <> 1000 Then lstPartInfo.Items.Add("")
        If PriceColumn <> 1000 Then
            lstPartInfo.Items.Add("Total Price of Selection:")
            ' FormatCurrency gives two decimals in the current culture's currency format. Example:
            ' prices 10, 20 and 5.5 total 35.5, shown as 35.50 with the local currency symbol.
            lstPartInfo.Items.Item(2).SubItems.Add(FormatCurrency(TotalPrice, 2))
        End If
        If ValueColumn <> 1000 Then
            lstPartInfo.Items.Add("Total Value of Selection:")
            lstPartInfo.Items.Item(lstPartInfo.Items.Count - 1).SubItems.Add(FormatCurrency(TotalValue, 2))
        End If
        Me.Cursor = Cursors.Default
        lstPartInfo.Columns.Item(1).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
    End Sub

    Private Sub TimerSaveColumnSizes_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSaveColumnSizes.Tick
        ' A wait cursor means another action of this form is running. The tick then returns, and
        ' because the timer stays enabled it tries again on the next tick.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If PartListReorder = True Then
            Dim x As Integer
            ' Stored entries are named by display position from 0 upward, so removing names 0
            ' through ValueCount - 1 empties the old order before it is rewritten.
            For x = 0 To RegBLC.ValueCount - 1
                RegBLC.DeleteValue(x)
            Next
            If lstPartList.Columns.Count <> 0 Then
                ' For each display position x, this finds the column showing there and stores its
                ' header text under name x. Example: headers A, B and C with DisplayIndex 2, 0 and
                ' 1 store 0 = B, 1 = C, 2 = A.
                For x = 0 To lstPartList.Columns.Count - 1
                    Dim y As Integer
                    For y = 0 To lstPartList.Columns.Count - 1
                        If x = lstPartList.Columns.Item(y).DisplayIndex Then
                            RegBLC.SetValue(x, lstPartList.Columns.Item(y).Text)
                            Exit For
                        End If
                    Next
                Next
            End If
            PartListReorder = False
        End If
        If FirstHeader = True Then Call LoadSettings() : Call Load_VehicleBrokenParts() : FirstHeader = False
        ' Disabling the timer here makes each reorder produce one save.
        TimerSaveColumnSizes.Enabled = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub tsbNewPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPart_Add.Click
        ' Add, Edit and Copy all open frmNewBrokenPart modally and differ only in the title and
        ' button caption they set first. A non-default cursor means another action of this form is
        ' still under way, so the click is ignored.
        If pbDeleteInProgress = True Or Me.Cursor <> Cursors.Default Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        frmNewBrokenPart.Text = "Add Broken Part"
        frmNewBrokenPart.cmdBroken.Text = "Create"
        frmNewBrokenPart.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub tsbEditPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPart_Edit.Click
        If pbDeleteInProgress = True Or Me.Cursor <> Cursors.Default Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        frmNewBrokenPart.Text = "Edit Broken Part"
        frmNewBrokenPart.cmdBroken.Text = "Save"
        frmNewBrokenPart.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub tsbCopyPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPart_Copy.Click
        If pbDeleteInProgress = True Or Me.Cursor <> Cursors.Default Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        frmNewBrokenPart.Text = "Copy Broken Part"
        frmNewBrokenPart.cmdBroken.Text = "Create"
        frmNewBrokenPart.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub tsbDeletePart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPart_Delete.Click
        ' One selected part asks through Ask_DeleteBrokenPart. Several ask through
        ' Ask_DeleteBrokenParts and then use Delete_SelectedBrokenPart below 500 items and the
        ' progress version from 500 up. Example: 499 items use the plain delete, 500 use the
        ' progress one.
        If pbDeleteInProgress = True Then Exit Sub
        If lstPartList.SelectedItems.Count = 0 Then Exit Sub
        If lstPartList.SelectedItems.Count = 1 Then
            If Ask_DeleteBrokenPart() Then Delete_SelectedBrokenPart()
        ElseIf lstPartList.SelectedItems.Count > 1 Then
            If Ask_DeleteBrokenParts() Then
                If lstPartList.SelectedItems.Count < 500 Then
                    Delete_SelectedBrokenPart()
                Else
                    Delete_SelectedBrokenPart_Progress()
                End If
            End If
        End If
        ' The details and the value button are reset whether or not the user confirmed.
        Clear_PartInfo()
        cmdValueParts.Visible = False
    End Sub
    Private Sub tsbPart_Broken_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPart_Broken.ButtonClick
        ' The main part of the split button runs Replace; Restore and Replace are both available
        ' from its drop-down.
        Call mnuReplacePart_Click(Me, Nothing)
    End Sub
    Private Sub tsbPart_Broken_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPart_Broken.DropDownClosed
        ' The tooltip is blank while the drop-down is open and is restored here when it closes.
        tsbPart_Broken.ToolTipText = "Restore/Replace Part"
    End Sub
    Private Sub tsbPart_Broken_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPart_Broken.DropDownOpening
        tsbPart_Broken.ToolTipText = ""
    End Sub
    Private Sub mnuRestorePart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRestorePart.Click
        ' Only the busy-cursor guard applies before the restore dialog opens.
        If Me.Cursor <> Cursors.Default Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        frmMarkOK.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub mnuReplacePart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReplacePart.Click
        If pbDeleteInProgress = True Then Exit Sub
        ' Replace runs only when one part is selected and its Tag equals the cached xBP.ID,
        ' meaning the details for that part were loaded.
        If lstPartList.SelectedItems.Count = 1 And xBP.ID = lstPartList.SelectedItems.Item(0).Tag Then
            Me.Cursor = Cursors.WaitCursor
            frmNewPart.Text = "Replacement Part"
            frmNewPart.cmdAdd.Text = "Create Part"
            frmNewPart.ShowDialog()
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub tsbPartSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPart_Setup.Click
        If pbDeleteInProgress = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        frmPartSetup.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub tsbPartView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPart_View.Click
        If pbDeleteInProgress = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim n As Integer
        ' Selects the tab named "TabPage3" before the dialog opens. If no tab has that name, the
        ' previously selected tab stays.
        For n = 0 To frmCustomize.TabControl1.TabCount - 1
            If frmCustomize.TabControl1.TabPages.Item(n).Name = "TabPage3" Then frmCustomize.TabControl1.SelectedIndex = n
        Next
        frmCustomize.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub tsbFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbFind.Click
        ' psQuickSearchList is set to "Broken" for the shared quick-find state. "Begins With" uses
        ' FindItemWithText prefix searches, and "Contains Text" uses InStr over every column.
        ' QuickSearchSingle chooses between stepping to the next hit and selecting all hits. Any
        ' other type value does nothing.
        psQuickSearchList = "Broken"
        Select Case xCS.QuickSearchType
            Case "Begins With"
                If xCS.QuickSearchSingle = True Then Call SearchParts_Single() Else Call SearchParts_Multiple()
            Case "Contains Text"
                If xCS.QuickSearchSingle = True Then Call SearchParts_InString_Single() Else Call SearchParts_InString_Multiple()
        End Select
    End Sub
    Private Sub tsbFindPart_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPart_Find.ButtonClick
        If pbDeleteInProgress = True Then Exit Sub
        ' The split button only flips the menu item's check;
        ' QuickFindToolStripMenuItem_CheckedChanged then shows or hides the bar.
        If QuickFindToolStripMenuItem.Checked = True Then QuickFindToolStripMenuItem.Checked = False Else QuickFindToolStripMenuItem.Checked = True
    End Sub
    Private Sub tsbFindPart_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPart_Find.DropDownClosed
        tsbPart_Find.ToolTipText = "Find Part"
    End Sub
    Private Sub tsbFindPart_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPart_Find.DropDownOpening
        tsbPart_Find.ToolTipText = ""
    End Sub
    Private Sub QuickFindToolStripMenuItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickFindToolStripMenuItem.CheckedChanged
        ' During a delete the bar is hidden and the list takes focus, whatever the new check state
        ' is.
        If pbDeleteInProgress = True Then lstPartList.Focus() : txtFindPart.Visible = False : tsbFind.Visible = False : Exit Sub
        If QuickFindToolStripMenuItem.Checked = True Then
            txtFindPart.Visible = True
            tsbFind.Visible = True
            txtFindPart.Focus()
            ' DoEvents handles pending window messages, so the bar is drawn before any expansion
            ' animation begins.
            Application.DoEvents()
            ' The results panel opens at once only when the options ask for it always and searches
            ' select all hits.
            If xCS.QuickSearchAlways = True And xCS.QuickSearchSingle = False Then
                Expand_QuickFind(True)
            End If
        Else
            lstPartList.Focus()
            txtFindPart.Visible = False
            tsbFind.Visible = False
            Application.DoEvents()
            Collapse_QuickFind(True)
        End If
        ' The flag makes the next single-step search start from item 0 and clear old highlights
        ' and results.
        pbResetQuickSearch = True
    End Sub
    Private Sub QuickFindOptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickFindOptionsToolStripMenuItem.Click
        If pbDeleteInProgress = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim n As Integer
        ' Same approach as the view button: the tab named "TabQuickFind" is selected if present
        ' before the dialog opens.
        For n = 0 To frmOptions.TabControl1.TabCount - 1
            If frmOptions.TabControl1.TabPages.Item(n).Name = "TabQuickFind" Then frmOptions.TabControl1.SelectedIndex = n
        Next
        frmOptions.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub txtFindPart_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindPart.GotFocus
        ' Selecting the whole term on focus means typing replaces the previous search.
        txtFindPart.SelectAll()
    End Sub
    Private Sub txtFindPart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindPart.KeyDown
        ' Enter runs the search, and KeyPress below marks the Enter character handled so the text
        ' box does not process it further.
        If e.KeyCode = Keys.Enter Then tsbFind_Click(Me, Nothing)
    End Sub
    Private Sub txtFindPart_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindPart.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True
    End Sub
    Private Sub txtFindPart_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindPart.TextChanged
        ' Clearing the term removes the search highlighting from the list.
        If Trim(txtFindPart.Text) = "" Then UnColorPartList()
    End Sub
    ''' <summary>
    ''' These fields hold the last term and the next start index for the "Contains Text" searches,
    ''' so repeated searches for the same term continue where the last one stopped.
    ''' </summary>
    Dim psBrokenPartQuickFind_InString_Single As String
    Dim psBrokenPartQuickFind_InString_Multiple As String
    Dim piBrokenPartQuickFind_InString_Single As Integer
    Dim piBrokenPartQuickFind_InString_Multiple As Integer
    ''' <summary>
    ''' Steps to the next item with the term in any column. The scan starts after the first selected
    ''' item, or at 0 when nothing is selected, the term changed, or pbResetQuickSearch is set.
    ''' Example: item 4 selected and the same term scans from 5. There is no wrap: past the last
    ''' match the message appears and the selection stays.
    ''' </summary>
    Private Sub SearchParts_InString_Single()
        If Trim(txtFindPart.Text) = "" Then
            txtFindPart.Clear()
            txtFindPart.Focus()
            ' An empty term resets the stored term, the position and the results.
            psBrokenPartQuickFind_InString_Single = ""
            piBrokenPartQuickFind_InString_Single = 0
            lstResults.Items.Clear()
            Exit Sub
        End If
        If lstPartList.Items.Count = 0 Then lstResults.Items.Clear() : Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If lstPartList.SelectedItems.Count = 0 Then
            lstResults.Items.Clear()
            piBrokenPartQuickFind_InString_Single = 0
        Else
            piBrokenPartQuickFind_InString_Single = lstPartList.SelectedItems.Item(0).Index + 1
        End If
        If psBrokenPartQuickFind_InString_Single <> txtFindPart.Text Then
            lstResults.Items.Clear()
            Call UnColorPartList()
            piBrokenPartQuickFind_InString_Single = 0
        End If
        If pbResetQuickSearch = True Then
            lstResults.Items.Clear()
            UnColorPartList()
            pbResetQuickSearch = False
            piBrokenPartQuickFind_InString_Single = 0  'Reset Search position
        End If
        txtFindPart.Text = Trim(txtFindPart.Text)
        ' The trimmed term is stored, and the next call compares it with the box to tell whether
        ' the search continues or starts over.
        psBrokenPartQuickFind_InString_Single = txtFindPart.Text
        Dim blFound As Boolean = False
        For n As Integer = piBrokenPartQuickFind_InString_Single To lstPartList.Items.Count - 1
            ' Every column is searched, 0 to Count - 1. Matching is case-insensitive through
            ' UCase.
            For m As Integer = 0 To lstPartList.Columns.Count - 1
                If m = 0 Then
                    If InStr(UCase(lstPartList.Items(n).Text), UCase(psBrokenPartQuickFind_InString_Single)) > 0 Then blFound = True
                Else
                    If InStr(UCase(lstPartList.Items(n).SubItems(m).Text), UCase(psBrokenPartQuickFind_InString_Single)) > 0 Then blFound = True
                End If
            Next
            Dim lvItem As New ListViewItem
            If blFound = True Then
                blFound = False
                lstPartList.SelectedItems.Clear()
                lstPartList.Items.Item(n).Selected = True
                ' In results mode the hit is turned blue and cloned into lstResults. The blue
                ' color also marks it as already added, so stepping over it again adds no
                ' duplicate.
                If xCS.QuickSearchBrowser = True And xCS.QuickSearchSingle = False Then
                    If lstPartList.Items.Item(n).ForeColor <> Color.Blue Then
                        lstPartList.Items.Item(n).ForeColor = Color.Blue
                        lvItem = lstPartList.Items.Item(n).Clone
                        lvItem.Tag = lstPartList.Items.Item(n)
                        lstResults.Items.Add(lvItem)
                    End If
                End If
                ' With QuickSearchColor set, hits are colored blue even when no results list is
                ' kept.
                If xCS.QuickSearchColor = True Then lstPartList.Items.Item(n).ForeColor = Color.Blue
                lstPartList.Focus()
                lstPartList.EnsureVisible(n)
                lstPartList_Click(Me, Nothing)
                Me.Cursor = Cursors.Default
                ' The search stops at the first hit, and the next call resumes after it because it
                ' is now selected.
                Exit Sub
            End If
        Next
        Me.Cursor = Cursors.Default
        MsgBox("No Results Found", vbInformation, "Quick Find")
        txtFindPart.SelectAll()
        txtFindPart.Focus()
    End Sub
    ''' <summary>
    ''' Selects every item, from the stored start index onward, with the term in any column.
    ''' Highlights and the selection are cleared first, so each call shows only the current term's
    ''' hits. The start index is reset to 0 whenever the term changed.
    ''' </summary>
    Private Sub SearchParts_InString_Multiple()
        Call UnColorPartList()
        If psBrokenPartQuickFind_InString_Multiple <> txtFindPart.Text Then piBrokenPartQuickFind_InString_Multiple = 0
        If Trim(txtFindPart.Text) = "" Then
            txtFindPart.Clear()
            txtFindPart.Focus()
            psBrokenPartQuickFind_InString_Multiple = ""
            piBrokenPartQuickFind_InString_Multiple = 0
            Exit Sub
        End If
        If lstPartList.Items.Count = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        txtFindPart.Text = Trim(txtFindPart.Text)
        psBrokenPartQuickFind_InString_Multiple = txtFindPart.Text
        lstPartList.SelectedItems.Clear()
        lstResults.Items.Clear()
        Dim blFound As Boolean, lvItem As ListViewItem
        Dim n As Integer, m As Integer
        blFound = False
        For n = piBrokenPartQuickFind_InString_Multiple To lstPartList.Items.Count - 1
            For m = 0 To lstPartList.Columns.Count - 1
                If m = 0 Then
                    If InStr(UCase(lstPartList.Items(n).Text), UCase(psBrokenPartQuickFind_InString_Multiple)) > 0 Then blFound = True
                Else
                    If InStr(UCase(lstPartList.Items(n).SubItems(m).Text), UCase(psBrokenPartQuickFind_InString_Multiple)) > 0 Then blFound = True
                End If
            Next
            If blFound = True Then
                blFound = False
                lstPartList.Items.Item(n).Selected = True
                If xCS.QuickSearchColor = True Then lstPartList.Items.Item(n).ForeColor = Color.Blue
            End If
        Next
        ' The results list is rebuilt from the final selection. Each clone carries its lstPartList
        ' item in Tag for lstResults_ItemActivate.
        If xCS.QuickSearchBrowser = True And xCS.QuickSearchSingle = False Then
            lvItem = New ListViewItem
            lstResults.BeginUpdate()
            lstResults.Items.Clear()
            For n = 0 To lstPartList.SelectedItems.Count - 1
                lvItem = lstPartList.SelectedItems.Item(n).Clone
                lvItem.Tag = lstPartList.SelectedItems.Item(n)
                lstResults.Items.Add(lvItem)
            Next
            lstResults.EndUpdate()
        End If
        If lstPartList.SelectedItems.Count > 0 Then
            lstPartList.Focus()
            lstPartList.EnsureVisible(lstPartList.SelectedItems.Item(0).Index)
            lstPartList_Click(Me, Nothing)
            Me.Cursor = Cursors.Default
            If xCS.QuickSearchBrowser = True And xCS.QuickSearchSingle = False Then
                ' The results panel opens only when both thresholds are met. Example: with
                ' QuickSearchResultsFound 5 and QuickSearchPartsListed 100, 7 hits in 250 parts
                ' expand it, while 7 hits in 80 parts do not.
                If lstResults.Items.Count >= xCS.QuickSearchResultsFound And lstPartList.Items.Count >= xCS.QuickSearchPartsListed And xCS.QuickSearchBrowser = True Then Expand_QuickFind()
            End If
        Else
            Me.Cursor = Cursors.Default
            MsgBox("No Results Found", vbInformation, "Quick Find")
            txtFindPart.SelectAll()
            txtFindPart.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Last term used by the "Begins With" single-step search; a different term restarts at item 0.
    ''' </summary>
    Dim psBrokenPartQuickFind_Single As String
    Private Sub SearchParts_Single()
        Dim n As Integer = 0
        ' Any error jumps to the end-of-list message. Example: with the last item selected, n
        ' equals Items.Count, and FindItemWithText rejects that start index with an exception,
        ' which lands here.
        On Error GoTo breakOut
        If Trim(txtFindPart.Text) = "" Then
            txtFindPart.Clear()
            txtFindPart.Focus()
            psBrokenPartQuickFind_Single = ""
            Exit Sub
        End If
        If lstPartList.Items.Count = 0 Then lstResults.Items.Clear() : Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If lstPartList.SelectedItems.Count = 0 Then
            n = 0
            lstResults.Items.Clear()
        Else
            n = lstPartList.SelectedItems.Item(0).Index + 1
        End If
        If psBrokenPartQuickFind_Single <> txtFindPart.Text Then
            lstResults.Items.Clear()
            UnColorPartList()
            n = 0
        End If
        If pbResetQuickSearch = True Then
            lstResults.Items.Clear()
            UnColorPartList()
            pbResetQuickSearch = False
            n = 0       'Reset Search position
        End If
        txtFindPart.Text = Trim(txtFindPart.Text)
        psBrokenPartQuickFind_Single = Trim(txtFindPart.Text)
        ' FindItemWithText with includeSubItems True and prefix search True matches items whose
        ' own text or any subitem text begins with the term, starting at index n.
        If IsNothing(lstPartList.FindItemWithText(Trim(txtFindPart.Text), True, n, True)) Then
            MsgBox("No Results Found", vbInformation, "Quick Find")
            txtFindPart.SelectAll()
            txtFindPart.Focus()
        Else
            Dim lvItem As New ListViewItem
            lstPartList.SelectedItems.Clear()
            Dim m As Integer = lstPartList.FindItemWithText(Trim(txtFindPart.Text), True, n, True).Index
            lstPartList.Items.Item(m).Selected = True
            If xCS.QuickSearchBrowser = True And xCS.QuickSearchSingle = False Then
                If lstPartList.Items.Item(m).ForeColor <> Color.Blue Then
                    lstPartList.Items.Item(m).ForeColor = Color.Blue
                    lvItem = lstPartList.Items.Item(m).Clone
                    lvItem.Tag = lstPartList.Items.Item(m)
                    lstResults.Items.Add(lvItem)
                End If
            End If
            If xCS.QuickSearchColor = True Then lstPartList.Items.Item(m).ForeColor = Color.Blue
            lstPartList.Focus()
            lstPartList.EnsureVisible(m)
            lstPartList_Click(Me, Nothing)
        End If
        Me.Cursor = Cursors.Default
        Exit Sub
breakOut:
        Me.Cursor = Cursors.Default
        MsgBox("No Results Found. End of list", vbInformation, "Quick Find")
    End Sub
    ''' <summary>
    ''' Selects every item whose text or a subitem begins with the term. Each pass starts one past
    ''' the last selected item, which is the latest hit because hits are selected in index order.
    ''' Example: matches at 2, 5 and 9 are found from starts 0, 3 and 6, and start 10 ends the loop.
    ''' </summary>
    Private Sub SearchParts_Multiple()
        Dim n As Integer = 0
        Call UnColorPartList()
        If Trim(txtFindPart.Text) = "" Then
            txtFindPart.Clear()
            txtFindPart.Focus()
            Exit Sub
        End If
        If lstPartList.Items.Count = 0 Then Exit Sub
        txtFindPart.Text = Trim(txtFindPart.Text)
        If IsNothing(lstPartList.FindItemWithText(Trim(txtFindPart.Text), True, n, True)) Then
            MsgBox("No Results Found", vbInformation, "Quick Find")
            txtFindPart.SelectAll()
            txtFindPart.Focus()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        lstPartList.SelectedItems.Clear()
        lstResults.Items.Clear()
        Dim m As Integer
        While Not IsNothing(lstPartList.FindItemWithText(Trim(txtFindPart.Text), True, n, True))
            If lstPartList.SelectedItems.Count > 0 Then
                n = lstPartList.SelectedItems.Item(lstPartList.SelectedItems.Count - 1).Index + 1
            Else
                n = 0
            End If
            ' The bound check comes before the next search, since FindItemWithText does not accept
            ' a start index past the last item.
            If n > lstPartList.Items.Count - 1 Then Exit While
            If IsNothing(lstPartList.FindItemWithText(Trim(txtFindPart.Text), True, n, True)) Then Exit While
            m = lstPartList.FindItemWithText(Trim(txtFindPart.Text), True, n).Index
            txtFindPart.SelectAll()
            lstPartList.Items.Item(m).Selected = True
            If xCS.QuickSearchColor = True Then lstPartList.Items.Item(m).ForeColor = Color.Blue
        End While
        ' lstResults is rebuilt from the final selection, with each clone carrying its source item
        ' in Tag.
        If xCS.QuickSearchBrowser = True Then
            Dim lvItem As New ListViewItem
            lstResults.BeginUpdate()
            lstResults.Items.Clear()
            If xCS.QuickSearchBrowser = True And xCS.QuickSearchSingle = False Then
                For m = 0 To lstPartList.SelectedItems.Count - 1
                    lvItem = lstPartList.SelectedItems.Item(m).Clone
                    lvItem.Tag = lstPartList.SelectedItems.Item(m)
                    lstResults.Items.Add(lvItem)
                Next
                lstResults.EndUpdate()
            End If
        End If
        If lstPartList.SelectedItems.Count > 0 Then
            lstPartList.Focus()
            lstPartList.EnsureVisible(lstPartList.SelectedItems.Item(0).Index)
            lstPartList_Click(Me, Nothing)
            Me.Cursor = Cursors.Default
            If xCS.QuickSearchBrowser = True And xCS.QuickSearchSingle = False Then
                If lstResults.Items.Count >= xCS.QuickSearchResultsFound And lstPartList.Items.Count >= xCS.QuickSearchPartsListed And xCS.QuickSearchBrowser = True Then Expand_QuickFind()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets every item's color to black. This removes search highlighting and also the blue
    ''' marker the single-step searches use to avoid adding a result twice.
    ''' </summary>
    Private Sub UnColorPartList()
        For n As Integer = 0 To lstPartList.Items.Count - 1
            If lstPartList.Items.Item(n).ForeColor <> Color.Black Then lstPartList.Items.Item(n).ForeColor = Color.Black
        Next
    End Sub
    Private Sub lstResults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstResults.Click
        ' A click on a result works like activating it.
        lstResults_ItemActivate(Me, Nothing)
    End Sub
    Private Sub lstResults_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstResults.ItemActivate
        Dim n As Integer
        lstPartList.SelectedItems.Clear()
        For n = 0 To lstResults.SelectedItems.Count - 1
            ' Tag is the lstPartList item the result was cloned from, so a sort of lstPartList
            ' afterwards still selects the same part.
            CType(lstResults.SelectedItems.Item(n).Tag, ListViewItem).Selected = True
        Next
        ' The first selected part is scrolled into view, and lstPartList_Click runs as if it had
        ' been picked directly.
        lstPartList.EnsureVisible(lstPartList.SelectedItems.Item(0).Index)
        lstPartList_Click(Me, Nothing)
    End Sub
    ''' <summary>
    ''' Opens lstResults from 0 to 110 px, pushing lstPartList down and shrinking it so its bottom
    ''' stays 6 px above the group edge. Speed 0 jumps straight to the end. Speeds 1 to 8 grow by 1,
    ''' 1.5, 2, 3, 4, 5, 7 or 11 px per step, with Update repainting both lists after each step.
    ''' Animate False, or animation turned off, also jumps.
    ''' </summary>
    Public Sub Expand_QuickFind(Optional ByVal Animate As Boolean = True)
        If lstResults.Height = 110 Then Exit Sub
        If xCS.QuickSearchAnimate = True And Animate = True Then
            Dim n As Integer
            Select Case xCS.QuickSearchAnimateSpeed
                Case 0 'Faster
                    lstResults.Height = 110
                    lstPartList.Top = lstResults.Top + lstResults.Height + 4
                    lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                Case 1
                    For n = 0 To 110
                        lstResults.Height = n
                        ' During the animation the gap between the lists is 1 px; the final
                        ' placement after the Select Case uses 4 px.
                        lstPartList.Top = lstResults.Top + lstResults.Height + 1
                        lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                Case 2
                    For n = 0 To 75
                        lstResults.Height = n * 1.5
                        lstPartList.Top = lstResults.Top + lstResults.Height + 1
                        lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                Case 3
                    For n = 0 To 55
                        lstResults.Height = n * 2
                        lstPartList.Top = lstResults.Top + lstResults.Height + 1
                        lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                Case 4
                    For n = 0 To 36
                        lstResults.Height = n * 3
                        lstPartList.Top = lstResults.Top + lstResults.Height + 1
                        lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                    ' Speeds 4, 5 and 7 end their loops short (36 × 3 = 108, 27 × 4 = 108, 15 × 7
                    ' = 105), so the height is then set to 110 directly.
                    lstResults.Height = 110
                Case 5
                    For n = 0 To 27
                        lstResults.Height = n * 4
                        lstPartList.Top = lstResults.Top + lstResults.Height + 1
                        lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                    lstResults.Height = 110
                Case 6
                    For n = 0 To 22
                        lstResults.Height = n * 5
                        lstPartList.Top = lstResults.Top + lstResults.Height + 1
                        lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                Case 7
                    For n = 0 To 15
                        lstResults.Height = n * 7
                        lstPartList.Top = lstResults.Top + lstResults.Height + 1
                        lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                    lstResults.Height = 110
                Case 8 'Slowest
                    For n = 0 To 10
                        lstResults.Height = n * 11
                        lstPartList.Top = lstResults.Top + lstResults.Height + 1
                        lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
            End Select
            ' Runs after every speed, including a speed value outside 0 to 8 that matches no case,
            ' so the list always ends below the results panel.
            lstPartList.Top = lstResults.Top + lstResults.Height + 4
            lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
        Else
            lstResults.Height = 110
            lstPartList.Top = lstResults.Top + lstResults.Height + 4
            lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
        End If
        lstResults.Update()
        lstPartList.Update()
    End Sub
    ''' <summary>
    ''' Reverses Expand_QuickFind, shrinking lstResults from 110 to 0 with the same speed steps
    ''' while lstPartList follows its bottom edge. At the end the list moves up to lstResults.Top
    ''' and takes the freed space.
    ''' </summary>
    Public Sub Collapse_QuickFind(Optional ByVal Animate As Boolean = True)
        If lstResults.Height = 0 Then Exit Sub
        If xCS.QuickSearchAnimate = True And Animate = True Then
            Dim n As Integer
            Select Case xCS.QuickSearchAnimateSpeed
                Case 0  'Faster
                    lstResults.Height = 0
                    lstPartList.Top = lstResults.Top
                    lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                Case 1
                    For n = 0 To 110
                        lstResults.Height = 110 - n
                        lstPartList.Top = lstResults.Top + lstResults.Height
                        lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                Case 2
                    For n = 0 To 75
                        lstResults.Height = 110 - (n * 1.5)
                        lstPartList.Top = lstResults.Top + lstResults.Height
                        lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                Case 3
                    For n = 0 To 55
                        lstResults.Height = 110 - (n * 2)
                        lstPartList.Top = lstResults.Top + lstResults.Height
                        lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                Case 4
                    For n = 0 To 36
                        lstResults.Height = 110 - (n * 3)
                        lstPartList.Top = lstResults.Top + lstResults.Height
                        lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                    ' Speeds 4, 5 and 7 stop at 2, 2 and 5 px, so the height is then set to 0
                    ' directly.
                    lstResults.Height = 0
                Case 5
                    For n = 0 To 27
                        lstResults.Height = 110 - (n * 4)
                        lstPartList.Top = lstResults.Top + lstResults.Height
                        lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                    lstResults.Height = 0
                Case 6
                    For n = 0 To 22
                        lstResults.Height = 110 - (n * 5)
                        lstPartList.Top = lstResults.Top + lstResults.Height
                        lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                Case 7
                    For n = 0 To 15
                        lstResults.Height = 110 - (n * 7)
                        lstPartList.Top = lstResults.Top + lstResults.Height
                        lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                    lstResults.Height = 0
                Case 8 'Slowest
                    For n = 0 To 10
                        lstResults.Height = 110 - (n * 11)
                        lstPartList.Top = lstResults.Top + lstResults.Height
                        lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
            End Select
            lstPartList.Top = lstResults.Top
            lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
        Else
            lstResults.Height = 0
            lstPartList.Top = lstResults.Top
            lstPartList.Height = gbPartlist.Height - lstPartList.Top - 6
        End If
        lstResults.Update()
        lstPartList.Update()
    End Sub
    Private Sub cmdValueParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValueParts.Click
        lstPartList.Focus()
        ' The button is hidden and Me.Refresh repaints at once, before ValueSelectedParts runs.
        cmdValueParts.Visible = False
        Me.Refresh()
        ValueSelectedParts()
    End Sub
#Region "CenterToScreen"
    Private Sub tsbCenterScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCenterScreen.Click
        ' Centering applies only in the Normal window state, which matches the condition the
        ' Resize handler uses to enable this button.
        If Me.WindowState = FormWindowState.Normal Then Me.CenterToScreen()
    End Sub
#End Region
    Private Sub PB1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB1.VisibleChanged
        ' cmdCancel and lblStatus appear and disappear with PB1, and centering is hidden while PB1
        ' is visible.
        cmdCancel.Visible = PB1.Visible
        cmdCancel.Enabled = PB1.Visible
        lblStatus.Visible = PB1.Visible
        If PB1.Visible = False Then
            tsbCenterScreen.Visible = True
        Else
            tsbCenterScreen.Visible = False
        End If
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' The button is disabled after one press. pbCancelTask is the shared flag, and ToolStrip2
        ' is repainted at once so "Canceling..." is shown right away.
        cmdCancel.Enabled = False
        pbCancelTask = True
        lblStatus.Text = "Canceling..."
        ToolStrip2.Refresh()
    End Sub
    Private Sub PB1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB1.Click
    End Sub
    Private Sub lstResults_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstResults.SelectedIndexChanged
    End Sub
End Class
