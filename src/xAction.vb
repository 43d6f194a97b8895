''' <summary>
''' Keeps the forms Main and frmPartsBroken in step with the DataSet DB and with settings stored
''' under the current user's registry hive. ActivateConnection reads DB from DBfile and resets the
''' main window. Load_CurrentVehicle then copies the chosen vehicle's row into xCV and calls the
''' part, broken part, task and oil loaders, each of which rebuilds a list from the rows filtered by
''' "Vehicle = " &amp; xCV.ID. Every edit writes to DB and calls AcceptChanges at once, sets
''' xActivity.DataChanged, and saves through Main.SaveDatabase only when xCS.SaveChangesRealtime is
''' on. The flags pbDeleteInProgress, pbCancelTask and pbPartListManualSort coordinate long loops
''' that pump messages with Application.DoEvents.
''' </summary>
Module xAction

    ''' <summary>
    ''' Loads the data file into a fresh DataSet, puts the main window into its no-vehicle state and
    ''' refills the vehicle list, then restores the remembered vehicle and tab if the options ask
    ''' for it.
    ''' </summary>
    Public Sub ActivateConnection()
        Main.Cursor = Cursors.WaitCursor

        DB = New DataSet
        ' ReadSchema takes tables, columns and keys from the schema stored in the file; the
        ' Rows.Find calls in this module need the primary keys defined there.
        DB.ReadXml(DBfile, XmlReadMode.ReadSchema)
        ' Marks every loaded row Unchanged, so the RejectChanges calls in the cancellable delete
        ' routines can only roll back to this state or to the last AcceptChanges.
        DB.AcceptChanges()

        Main.SB1.Items(0).Text = "   " & DBfile

        ' The old vehicle's data is cleared and the window disabled before the combo box is
        ' refilled, so nothing from the previous file stays on screen.
        Disable_MainWindow()
        Clear_CurrentVehicle()
        Load_AllVehicles()

        ' The last vehicle is stored as a combo box index in the file's Settings table, while the
        ' last tab comes from the registry. The tab is only restored when the vehicle is restored.
        If xCS.RememberLastVehicle = True Then
            Select_LastVehicleSelected()

            If xCS.RememberLastVehicleWindow = True Then
                Select_LastVehicleWindow()
            End If
        End If

        ' Cleared after all loading and selecting, so a file that has just been opened counts as
        ' unmodified.
        xActivity.DataChanged = False
        Main.Cursor = Cursors.Default
        Main.Refresh()
    End Sub

    ''' <summary>
    ''' Opens all the registry keys this module uses, creating any that are missing. It then copies
    ''' the stored options into xCS, sizes and places Main, and builds both column layouts. It must
    ''' run before any code that reads through RegSettings, RegOptions or the column keys.
    ''' </summary>
    Public Sub LoadSettings()
' Each pass opens all thirteen keys. The ElseIf chain below creates only the first missing key and
' jumps back here. On a brand-new profile that takes thirteen passes that each create one key,
' plus a final pass that finds them all.
Tryagain:
        Dim psSettingsRootPath As String = "Software\Example Vendor\Auto Monitor\Settings"
        Dim psOptionsRootPath As String = "Software\Example Vendor\Auto Monitor\Options"

        ' Opening with True gives writable handles, so values can be stored later through these
        ' same variables. OpenSubKey returns Nothing when a key does not exist, which is what the
        ' chain below tests.
        RegSettings = My.Computer.Registry.CurrentUser.OpenSubKey(psSettingsRootPath, True)
        RegPLC = My.Computer.Registry.CurrentUser.OpenSubKey(psSettingsRootPath & "\PartListColumns", True)
        RegPLC_Sizes = My.Computer.Registry.CurrentUser.OpenSubKey(psSettingsRootPath & "\PartListColumns_Sizes", True)
        RegPLC_All = My.Computer.Registry.CurrentUser.OpenSubKey(psSettingsRootPath & "\PartListColumns_All", True)
        RegPI1 = My.Computer.Registry.CurrentUser.OpenSubKey(psSettingsRootPath & "\PartInfo1", True)
        RegPI2 = My.Computer.Registry.CurrentUser.OpenSubKey(psSettingsRootPath & "\PartInfo2", True)
        RegBLC = My.Computer.Registry.CurrentUser.OpenSubKey(psSettingsRootPath & "\BrokenPartListColumns", True)
        RegBLC_Sizes = My.Computer.Registry.CurrentUser.OpenSubKey(psSettingsRootPath & "\BrokenPartListColumns_Sizes", True)
        RegBLC_All = My.Computer.Registry.CurrentUser.OpenSubKey(psSettingsRootPath & "\BrokenPartListColumns_All", True)
        RegBI1 = My.Computer.Registry.CurrentUser.OpenSubKey(psSettingsRootPath & "\BrokenPartInfo1", True)
        RegBI2 = My.Computer.Registry.CurrentUser.OpenSubKey(psSettingsRootPath & "\BrokenPartInfo2", True)
        RegColumnSettings = My.Computer.Registry.CurrentUser.OpenSubKey(psSettingsRootPath & "\ColumnSettings", True)
        RegOptions = My.Computer.Registry.CurrentUser.OpenSubKey(psOptionsRootPath, True)

        ' The key returned by CreateSubKey is not kept; the jump back reopens every key by path.
        If RegSettings Is Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey(psSettingsRootPath)
            GoTo Tryagain
        ElseIf RegPLC Is Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey(psSettingsRootPath & "\PartListColumns")
            GoTo Tryagain
        ElseIf RegPLC_Sizes Is Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey(psSettingsRootPath & "\PartListColumns_Sizes")
            GoTo Tryagain
        ElseIf RegPLC_All Is Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey(psSettingsRootPath & "\PartListColumns_All")
            GoTo Tryagain
        ElseIf RegPI1 Is Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey(psSettingsRootPath & "\PartInfo1")
            GoTo Tryagain
        ElseIf RegPI2 Is Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey(psSettingsRootPath & "\PartInfo2")
            GoTo Tryagain
        ElseIf RegBLC Is Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey(psSettingsRootPath & "\BrokenPartListColumns")
            GoTo Tryagain
        ElseIf RegBLC_Sizes Is Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey(psSettingsRootPath & "\BrokenPartListColumns_Sizes")
            GoTo Tryagain
        ElseIf RegBLC_All Is Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey(psSettingsRootPath & "\BrokenPartListColumns_All")
            GoTo Tryagain
        ElseIf RegBI1 Is Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey(psSettingsRootPath & "\BrokenPartInfo1")
            GoTo Tryagain
        ElseIf RegBI2 Is Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey(psSettingsRootPath & "\BrokenPartInfo2")
            GoTo Tryagain
        ElseIf RegColumnSettings Is Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey(psSettingsRootPath & "\ColumnSettings")
            GoTo Tryagain
        ElseIf RegOptions Is Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey(psOptionsRootPath)
            GoTo Tryagain
        End If

        ' When no value has been stored yet, both filters default to "PartName,PartName".
        psPartListFilter = CStr(RegSettings.GetValue("PartListFilter", "PartName,PartName"))
        psBrokenPartListFilter = CStr(RegSettings.GetValue("BrokenPartListFilter", "PartName,PartName"))

        ' GetValue returns the given default when a value name is missing, so a fresh profile gets
        ' these defaults. CBool and CInt throw if a stored value cannot be converted.
        xCS.RememberWindowPosition = CBool(RegOptions.GetValue("RememberWindowPosition", False))
        xCS.RememberLastVehicle = CBool(RegOptions.GetValue("RememberLastVehicle", True))
        xCS.RememberLastVehicleWindow = CBool(RegOptions.GetValue("RememberLastVehicleWindow", True))
        xCS.HideWhenMinimized = CBool(RegOptions.GetValue("HideWhenMinimized", False))
        xCS.NotifyOil = CBool(RegOptions.GetValue("NotifyOil", True))
        xCS.TaskListStandard = CBool(RegOptions.GetValue("TaskListStandard", True))
        ' Not read from the registry; it is reset to False on every load.
        xCS.PartCategoriesChanged = False
        xCS.AutoCaseTasks = CBool(RegOptions.GetValue("AutoCaseTasks", True))
        xCS.AutoCaseTasksFull = CBool(RegOptions.GetValue("AutoCaseTasksFull", False))
        xCS.AutoCaseParts = CBool(RegOptions.GetValue("AutoCaseParts", True))
        xCS.AutoCasePartsFull = CBool(RegOptions.GetValue("AutoCasePartsFull", True))
        xCS.AutosizePartColumns = CBool(RegOptions.GetValue("AutosizePartColumns", False))
        xCS.AutosizeBrokenPartColumns = CBool(RegOptions.GetValue("AutosizeBrokenPartColumns", False))
        xCS.QuickSearchSingle = CBool(RegOptions.GetValue("QuickSearchSingle", False))
        xCS.QuickSearchType = CStr(RegOptions.GetValue("QuickSearchType", "Contains Text"))
        xCS.QuickSearchBrowser = CBool(RegOptions.GetValue("QuickSearchBrowser", True))
        xCS.QuickSearchColor = CBool(RegOptions.GetValue("QuickSearchColor", True))
        xCS.QuickSearchAnimate = CBool(RegOptions.GetValue("QuickSearchAnimate", True))
        xCS.QuickSearchAnimateSpeed = CInt(RegOptions.GetValue("QuickSearchAnimateSpeed", 4))
        xCS.QuickSearchAlways = CBool(RegOptions.GetValue("QuickSearchAlways", True))
        xCS.QuickSearchResultsFound = CInt(RegOptions.GetValue("QuickSearchResultsFound", 2))
        xCS.QuickSearchPartsListed = CInt(RegOptions.GetValue("QuickSearchPartsListed", 50))
        xCS.AlwaysOnTop = CBool(RegOptions.GetValue("AlwaysOnTop", False))
        xCS.SaveChangesRealtime = CBool(RegOptions.GetValue("SaveChangesRealtime", False))
        xCS.ShowPartTimes = CBool(RegOptions.GetValue("ShowPartTimes", False))

        ' The defaults are the form's current size, so the designer size stays until a size has
        ' been stored.
        Main.Width = CInt(RegSettings.GetValue("WindowWidth", Main.Width))
        Main.Height = CInt(RegSettings.GetValue("WindowHeight", Main.Height))
        If xCS.RememberWindowPosition = True Then
            ' The default position centres the window in the working area. For example, (1366 -
            ' 801) / 2 = 282.5, and CInt rounds half to even, giving 282.
            Main.Left = CInt(RegSettings.GetValue("WindowLeft", (My.Computer.Screen.WorkingArea.Width - Main.Width) / 2))
            Main.Top = CInt(RegSettings.GetValue("WindowTop", (My.Computer.Screen.WorkingArea.Height - Main.Height) / 2))
        Else
            CenterScreen()
        End If

        ' Processes pending window messages, such as the repaint after resizing, before the column
        ' lists are built.
        Application.DoEvents()

        ' Both loaders read RegColumnSettings and the list-column keys opened above, so they
        ' cannot run earlier.
        Load_PartListView()
        Load_BrokenPartListView()
        Apply_Options()
    End Sub

    ''' <summary>
    ''' Rebuilds the headers of Main.lstPartList and Main.lstResults. It also fills four ListBox
    ''' objects in xPLV with column names: every available column, the columns shown in the list,
    ''' and the two info lists.
    ''' </summary>
    Public Sub Load_PartListView()
        ' Holds the list view's own header collection, so Clear and Add through
        ' xPLV.PartListColumns change lstPartList directly.
        xPLV.PartListColumns = Main.lstPartList.Columns
        xPLV.PartListColumns.Clear()
        Main.lstResults.Columns.Clear()

        ' These ListBoxes serve as string lists here; none of them is placed on a form in this
        ' module.
        xPLV.PartListColumns_All = New ListBox
        xPLV.PartListColumns_Info1 = New ListBox
        xPLV.PartListColumns_Info2 = New ListBox
        xPLV.PartListColumns_PartList = New ListBox

        Dim i As Integer = 0
        Dim MaxValue As Integer = CInt(RegColumnSettings.GetValue("TotalColumnCount", 19))
        Dim str As String

        ' For ... To is inclusive, so the stored counts act as highest indexes. The default 19
        ' adds 20 names, indexes 0 to 19.
        For i = 0 To MaxValue
            xPLV.PartListColumns_All.Items.Add(NamePartListColumn(i))
        Next i

        i = 0
        ' With the default of 4, five display columns are read, at positions 0 to 4.
        MaxValue = CInt(RegColumnSettings.GetValue("PartListColumnCount", 4))
        For i = 0 To MaxValue
            ' Registry value names are the positions as text ("0", "1", ...) and hold column
            ' names. A missing position falls back to the default name for that index.
            xPLV.PartListColumns_PartList.Items.Add(RegPLC.GetValue(CStr(i), Name_DefaultPartListColumns(i)))
        Next i

        i = 0
        MaxValue = CInt(RegColumnSettings.GetValue("PartInfo1Count", 5))
        For i = 0 To MaxValue
            xPLV.PartListColumns_Info1.Items.Add(RegPI1.GetValue(CStr(i), Name_DefaultPartInfo1(i)))
        Next i

        i = 0
        MaxValue = CInt(RegColumnSettings.GetValue("PartInfo2Count", 4))
        For i = 0 To MaxValue
            xPLV.PartListColumns_Info2.Items.Add(RegPI2.GetValue(CStr(i), Name_DefaultPartInfo2(i)))
        Next i

        i = 0
        ' Items.Count - 1 gives the same range as the loop that filled the list. The names are
        ' read again from RegPLC, not from the ListBox.
        MaxValue = xPLV.PartListColumns_PartList.Items.Count - 1
        For i = 0 To MaxValue
            str = CStr(RegPLC.GetValue(CStr(i), Name_DefaultPartListColumns(i)))
            ' Widths are keyed by column name, not by position. A missing width and a stored 0
            ' both use Get_DefaultColumnSize.
            If RegPLC_Sizes.GetValue(str, 0) = 0 Then
                Main.lstResults.Columns.Add(str, Get_DefaultColumnSize(str))
                xPLV.PartListColumns.Add(str, Get_DefaultColumnSize(str))
            Else
                ' lstResults receives the same header texts and widths as lstPartList, in the same
                ' order.
                Main.lstResults.Columns.Add(str, RegPLC_Sizes.GetValue(str))
                xPLV.PartListColumns.Add(str, RegPLC_Sizes.GetValue(str, 60))
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Does the same work as Load_PartListView for frmPartsBroken and xBLV, with the broken-part
    ''' registry keys and default names.
    ''' </summary>
    Public Sub Load_BrokenPartListView()
        xBLV.PartListColumns = frmPartsBroken.lstPartList.Columns
        xBLV.PartListColumns.Clear()
        frmPartsBroken.lstResults.Columns.Clear()

        xBLV.PartListColumns_All = New ListBox
        xBLV.PartListColumns_Info1 = New ListBox
        xBLV.PartListColumns_Info2 = New ListBox
        xBLV.PartListColumns_PartList = New ListBox

        Dim i As Integer = 0
        ' The default 21 yields 22 column names; the display-column default 6 yields 7 columns.
        Dim MaxValue As Integer = CInt(RegColumnSettings.GetValue("TotalBrokenColumnCount", 21))
        Dim str As String

        For i = 0 To MaxValue
            xBLV.PartListColumns_All.Items.Add(NameBrokenPartListColumn(i))
        Next i

        i = 0
        MaxValue = CInt(RegColumnSettings.GetValue("BrokenPartListColumnCount", 6))
        For i = 0 To MaxValue
            xBLV.PartListColumns_PartList.Items.Add(RegBLC.GetValue(CStr(i), Name_DefaultBrokenPartListColumns(i)))
        Next i

        i = 0
        MaxValue = CInt(RegColumnSettings.GetValue("BrokenPartInfo1Count", 5))
        For i = 0 To MaxValue
            xBLV.PartListColumns_Info1.Items.Add(RegBI1.GetValue(CStr(i), Name_DefaultBrokenPartInfo1(i)))
        Next i

        i = 0
        MaxValue = CInt(RegColumnSettings.GetValue("BrokenPartInfo2Count", 4))
        For i = 0 To MaxValue
            xBLV.PartListColumns_Info2.Items.Add(RegBI2.GetValue(CStr(i), Name_DefaultBrokenPartInfo2(i)))
        Next i

        i = 0
        MaxValue = xBLV.PartListColumns_PartList.Items.Count - 1
        For i = 0 To MaxValue
            str = CStr(RegBLC.GetValue(CStr(i), Name_DefaultBrokenPartListColumns(i)))
            If RegBLC_Sizes.GetValue(str, 0) = 0 Then
                frmPartsBroken.lstResults.Columns.Add(str, Get_DefaultBrokenColumnSize(str))
                xBLV.PartListColumns.Add(str, Get_DefaultBrokenColumnSize(str))
            Else
                frmPartsBroken.lstResults.Columns.Add(str, RegBLC_Sizes.GetValue(str))
                xBLV.PartListColumns.Add(str, RegBLC_Sizes.GetValue(str))
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Only toggles grouping; Load_VehicleTasks sets the same flag and also creates the groups.
    ''' </summary>
    Public Sub Load_TaskListView()
        If xCS.TaskListStandard = False Then
            Main.lstTasks.ShowGroups = True
        Else
            Main.lstTasks.ShowGroups = False
        End If
    End Sub

    ''' <summary>
    ''' Only the two menu check marks are updated here.
    ''' </summary>
    Public Sub Apply_Options()
        Main.mnuHideWhenMinimized.Checked = xCS.HideWhenMinimized
        Main.mnuAlwaysOnTop.Checked = xCS.AlwaysOnTop
    End Sub

    ''' <summary>
    ''' Joins the six odometer digit boxes, left to right, into one number, stores it in xCV and in
    ''' the Vehicles row, and recomputes the oil figures.
    ''' </summary>
    Public Sub Apply_CurrentMileage()
        Dim str As String = ""
        With Main
            str = .txtVMiles1.Text
            str &= .txtVMiles2.Text
            str &= .txtVMiles3.Text
            str &= .txtVMiles4.Text
            str &= .txtVMiles5.Text
            str &= .txtVMiles6.Text

            ' For example, "0","5","2","3","0","0" gives "052300", which is 52300. If the joined
            ' text is not numeric (for example, all boxes empty), CSng throws an
            ' InvalidCastException.
            xCV.CurrentMileage = CSng(str)
        End With
        ' Finds the row by its primary key. AcceptChanges on the row makes the edit final in
        ' memory, so a later RejectChanges cannot undo it; only Main.SaveDatabase writes it to the
        ' file.
        With DB.Tables("Vehicles").Rows.Find(xCV.ID)
            .Item("CurrentMileage") = xCV.CurrentMileage
            .AcceptChanges()
        End With

        ' For example, with a current mileage of 52,300, oil starting at 50,000 and a lifetime of
        ' 3,000: 2,300 miles on the oil and 700 left.
        If xCV.EngineOil_Setup = True Then
            xCV.EngineOil_Mileage = xCV.CurrentMileage - xCV.EngineOil_StartingMileage
            xCV.EngineOil_MilesLeft = xCV.EngineOil_LifeTime - xCV.EngineOil_Mileage
            Load_OilMileage()
        End If

        ' The data is marked as modified. It is written to the file at once only when the realtime
        ' option is on.
        xActivity.DataChanged = True

        If xCS.SaveChangesRealtime = True Then Main.SaveDatabase()
    End Sub

    ''' <summary>
    ''' Maps a display caption to a Parts column name. Any caption not listed, including an empty
    ''' one, yields "PartName". Several captions share a column; for example, "Part Age", "Age",
    ''' "Date Installed" and "Installed" all give "DateInstalled".
    ''' </summary>
    Public Function ConvertFilterLoad(ByVal Filter As String) As String
        Dim str As String = "PartName"

        ' Select Case runs only the first Case that matches.
        Select Case Filter
            Case "Part Name" : str = "PartName"
            Case "Part Age" : str = "DateInstalled"
            Case "Part Mileage" : str = "StartingMileage"
            Case "Part Price" : str = "Price"

            Case "Part Name" : str = "PartName"
            Case "Age" : str = "DateInstalled"
            Case "Lifetime" : str = "DateInstalled"
            Case "Starting Mileage" : str = "StartingMileage"
            Case "Ending Mileage" : str = "EndingMileage"
            Case "Mileage" : str = "StartingMileage"
            Case "Description" : str = "Description"
            Case "Category" : str = "PartType"
            Case "Manufacturer" : str = "Manufacturer"
            Case "Vendor" : str = "Vendor"
            Case "Part Number" : str = "PartNumber"
            Case "Price" : str = "Price"
            Case "Value" : str = "Value"
            Case "Has Warranty" : str = "HasWarranty"
            Case "Warranty" : str = "Warranty"

            Case "Date Purchased" : str = "DatePurchased"
            Case "Date Installed" : str = "DateInstalled"
            Case "Date Broken" : str = "DateBroken"
            Case "Purchased" : str = "DatePurchased"
            Case "Installed" : str = "DateInstalled"

            Case "Miles Remaining" : str = "Duration"
            Case "Miles Left" : str = "Duration"
            Case "Warranty Remaining" : str = "DateInstalled"

            Case "Duration" : str = "Duration"
            Case "Has Duration" : str = "HasDuration"
        End Select
        Return str
    End Function

    ''' <summary>
    ''' Uses the same table as ConvertFilterLoad, except that "Lifetime" maps to "Age" here.
    ''' </summary>
    Public Function ConvertFilterLoadBroken(ByVal Filter As String) As String
        Dim str As String = "PartName"

        Select Case Filter
            Case "Part Name" : str = "PartName"
            Case "Part Age" : str = "DateInstalled"
            Case "Part Mileage" : str = "StartingMileage"
            Case "Part Price" : str = "Price"

            Case "Part Name" : str = "PartName"
            Case "Age" : str = "DateInstalled"
            Case "Lifetime" : str = "Age"
            Case "Starting Mileage" : str = "StartingMileage"
            Case "Ending Mileage" : str = "EndingMileage"
            Case "Mileage" : str = "StartingMileage"
            Case "Description" : str = "Description"
            Case "Category" : str = "PartType"
            Case "Manufacturer" : str = "Manufacturer"
            Case "Vendor" : str = "Vendor"
            Case "Part Number" : str = "PartNumber"
            Case "Price" : str = "Price"
            Case "Value" : str = "Value"
            Case "Has Warranty" : str = "HasWarranty"
            Case "Warranty" : str = "Warranty"

            Case "Date Purchased" : str = "DatePurchased"
            Case "Date Installed" : str = "DateInstalled"
            Case "Date Broken" : str = "DateBroken"
            Case "Purchased" : str = "DatePurchased"
            Case "Installed" : str = "DateInstalled"

            Case "Miles Remaining" : str = "Duration"
            Case "Miles Left" : str = "Duration"
            Case "Warranty Remaining" : str = "DateInstalled"

            Case "Duration" : str = "Duration"
            Case "Has Duration" : str = "HasDuration"
        End Select
        Return str
    End Function

    ''' <summary>
    ''' Removes a trailing sort keyword by length, assuming one space before it. For example, "Price
    ''' DESC" (10 characters) loses 5 to give "Price", and "DateInstalled ASC" (17) loses 4 to give
    ''' "DateInstalled".
    ''' </summary>
    Public Function ConvertStripFilter(ByVal Filter As String) As String
        If InStr(Filter, "DESC") > 0 Then
            ' "DESC" is tested first; text that contains neither keyword is returned unchanged.
            Filter = Mid(Filter, 1, Len(Filter) - 5)
        ElseIf InStr(Filter, "ASC") > 0 Then
            Filter = Mid(Filter, 1, Len(Filter) - 4)
        End If
        Return Filter
    End Function

    ''' <summary>
    ''' Returns image index 0, 1 or 2 for a part, from the miles driven since its StartingMileage
    ''' compared with Duration. Rows without HasDuration, or with no Warning value, get 0.
    ''' </summary>
    Public Function GetPartImageID(ByRef Row As DataRow) As Integer
        Dim i As Integer = 0
        If Row.Item("HasWarranty") = False And Row.Item("HasDuration") = False Then
            'do nothing
        ElseIf Row.Item("HasDuration") = True And IsDBNull(Row.Item("Warning")) = False Then
            ' Warning is a percentage of Duration. For example, StartingMileage 40,000, Duration
            ' 5,000 and Warning 80 give 0 below 44,000 on the odometer, 1 from 44,000 up to
            ' 45,000, and 2 from 45,000 on.
            If (xCV.CurrentMileage - CSng(Row.Item("StartingMileage"))) < (CSng(Row.Item("Warning") * 0.01) * CSng(Row.Item("Duration"))) Then
                i = 0
            ElseIf (xCV.CurrentMileage - CSng(Row.Item("StartingMileage"))) < CSng(Row.Item("Duration")) Then
                i = 1
            ElseIf (xCV.CurrentMileage - CSng(Row.Item("StartingMileage"))) >= CSng(Row.Item("Duration")) Then
                i = 2
            End If
        End If
        Return i
    End Function

    ''' <summary>
    ''' Fills the "old" fields of frmOilChange from the vehicle's last OilChanges row and returns
    ''' True. Any error jumps to BuildEmpty, which blanks the fields and returns False.
    ''' </summary>
    Public Function GetPreviousOil() As Boolean
        On Error GoTo BuildEmpty
        ' Runs the same filter twice and takes the last row it returns. With no rows, the index is
        ' -1 and the lookup throws, which On Error sends to BuildEmpty.
        Dim Row As DataRow = DB.Tables("OilChanges").Select("Vehicle = " & xCV.ID)(DB.Tables("OilChanges").Select("Vehicle = " & xCV.ID).Length - 1)
        With frmOilChange
            .txtOldDateInstalled.Text = CStr(Row.Item("DateInstalled"))
            .txtDateChanged.Text = CStr(Row.Item("DateChanged"))
            .txtOldStartingMileage.Text = Format(Row.Item("StartingMileage"), "###,##0")
            .txtOldEndingMileage.Text = Format(Row.Item("EndingMileage"), "###,##0")
            .txtOldMilesOnOil.Text = Format(Row.Item("MilesOnOil"), "###,##0")
            .txtOldLifeTime.Text = Format(Row.Item("LifeTime"), "###,##0")
            .txtOldMilesLeft.Text = Format(Row.Item("MilesRemaining"), "###,##0")
            .txtOldActualAge.Text = CStr(Row.Item("Age"))
        End With
        ' Returning here keeps the blanking code below from running after success.
        Return True
' Reached only through On Error, for example when the vehicle has no oil history or a field cannot
' be converted.
BuildEmpty:
        GetPreviousOil = False
        With frmOilChange
            .txtOldDateInstalled.Text = ""
            .txtOldStartingMileage.Text = ""
            .txtOldEndingMileage.Text = ""
            .txtOldMilesOnOil.Text = ""
            .txtOldLifeTime.Text = ""
            .txtOldMilesLeft.Text = ""
            .txtOldActualAge.Text = ""
        End With
    End Function

    ''' <summary>
    ''' Adds a Tasks row for xCV.ID with the trimmed text, today's date, Completed False and
    ''' Priority from cbHP. It then redraws the task and info lists and resets the input controls
    ''' for the next task.
    ''' </summary>
    Public Sub AddTask()
        Dim Row As DataRow = DB.Tables("Tasks").NewRow
        Row.Item("Vehicle") = xCV.ID
        Row.Item("Task") = Trim(Main.txtTask.Text)
        Row.Item("Date") = Date.Today
        Row.Item("Completed") = False

        If Main.cbHP.Checked = True Then
            Row.Item("Priority") = True
        Else
            Row.Item("Priority") = False
        End If

        ' Accepting at once leaves no pending change on the new row.
        DB.Tables("Tasks").Rows.Add(Row)
        DB.Tables("Tasks").AcceptChanges()
        ' Load_VehicleTasks recounts xCV.NumberOfTasks, which List_VehicleInformation shows
        ' through List_OverView, so the reload has to come first.
        Load_VehicleTasks()
        List_VehicleInformation()

        Main.cbHP.Checked = False
        Main.txtTask.Text = ""
        Main.txtTask.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the rows of checked items, which Load_VehicleTasks uses for completed tasks. It then
    ''' reloads the list and the overview counts.
    ''' </summary>
    Public Sub Delete_CompletedTasks()
        Main.Cursor = Cursors.WaitCursor
        With Main.lstTasks
            If .CheckedItems.Count > 0 Then
                Dim intCount As Integer
                For intCount = 0 To .CheckedItems.Count - 1
                    ' Each item's Tag holds the row ID set in Load_VehicleTasks. If the ID has no
                    ' row, Find returns Nothing and the Delete call throws.
                    DB.Tables("Tasks").Rows.Find(.CheckedItems(intCount).Tag).Delete()
                Next intCount

                ' CheckedItems stays stable during the loop because the list is only rebuilt after
                ' all rows are deleted and accepted.
                DB.Tables("Tasks").AcceptChanges()
                Load_VehicleTasks()
            End If
        End With
        List_OverView()
        xActivity.DataChanged = True
        If xCS.SaveChangesRealtime = True Then Main.SaveDatabase()
        Main.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Works like Delete_CompletedTasks, but removes the rows of the selected items instead of the
    ''' checked ones.
    ''' </summary>
    Public Sub Delete_HighLightedTasks()
        Main.Cursor = Cursors.WaitCursor
        With Main.lstTasks
            If .SelectedItems.Count > 0 Then
                Dim intCount As Integer
                For intCount = 0 To .SelectedItems.Count - 1
                    ' Tag holds the Tasks row ID; the list is rebuilt only after the loop, so
                    ' SelectedItems does not shift while rows are deleted.
                    DB.Tables("Tasks").Rows.Find(.SelectedItems(intCount).Tag).Delete()
                Next intCount

                DB.Tables("Tasks").AcceptChanges()
                Load_VehicleTasks()
            End If
        End With
        List_OverView()
        xActivity.DataChanged = True
        If xCS.SaveChangesRealtime = True Then Main.SaveDatabase()
        Main.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Deletes the Parts rows of all selected items, then removes those items from the list
    ''' directly instead of reloading every part.
    ''' </summary>
    Public Sub Delete_SelectedPart()
        ' While this is True, Load_VehicleParts, both broken-part loaders and Clear_PartInfo
        ' return at once if they are called.
        pbDeleteInProgress = True
        Main.Cursor = Cursors.WaitCursor

        For n As Integer = 0 To Main.lstPartList.SelectedItems.Count - 1
            DB.Tables("Parts").Rows.Find(Main.lstPartList.SelectedItems(n).Tag).Delete()
        Next n
        DB.Tables("Parts").AcceptChanges()

        With Main.lstPartList
            .BeginUpdate()
            ' Always removes item 0, because each removal shrinks SelectedItems; walking by index
            ' would skip items. The part count is lowered once per item and never goes below 0.
            Do Until .SelectedItems.Count = 0
                .SelectedItems(0).Remove()
                If xCV.NumberOfParts > 0 Then xCV.NumberOfParts -= 1
            Loop
            .EndUpdate()
        End With

        ' List_VehicleInformation redraws the overview with the lowered part count.
        Enable_DeletingParts()
        List_VehicleInformation()
        pbDeleteInProgress = False
        xActivity.DataChanged = True
        If xCS.SaveChangesRealtime = True Then Main.SaveDatabase()
        Main.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Cancellable version of Delete_SelectedPart. Rows are deleted one by one with progress and
    ''' message pumping. On cancel, every pending deletion is rolled back; otherwise the deletions
    ''' are accepted and the list items are removed.
    ''' </summary>
    Public Sub Delete_SelectedPart_Progress()
        Disable_DeletingParts()
        pbDeleteInProgress = True
        Main.Cursor = Cursors.WaitCursor

        With Main
            .PB1.Visible = True
            .PB1.Style = ProgressBarStyle.Continuous
            .PB1.Value = 0
            .PB1.Maximum = .lstPartList.SelectedItems.Count

            .lblStatus.Text = "Deleting Parts:"
            .SB1.Refresh()

            ' Rows are only marked as deleted here; the list items stay until the deletions are
            ' accepted.
            For n As Integer = 0 To Main.lstPartList.SelectedItems.Count - 1
                DB.Tables("Parts").Rows.Find(Main.lstPartList.SelectedItems(n).Tag).Delete()
                .PB1.PerformStep()
                ' Lets pending UI events run, so whatever sets pbCancelTask can take effect before
                ' the next row.
                Application.DoEvents()
                If pbCancelTask = True Then
                    ' RejectChanges restores every Parts row changed since the last AcceptChanges.
                    ' Because the list has not been touched yet, a cancel leaves data and display
                    ' as they were.
                    DB.Tables("Parts").RejectChanges()
                    .lblStatus.Text = ""
                    .SB1.Refresh()
                    .PB1.Value = 0
                    .PB1.Visible = False
                    Enable_DeletingParts()
                    pbCancelTask = False
                    Main.Cursor = Cursors.Default
                    pbDeleteInProgress = False
                    Exit Sub
                End If

            Next n

            .lblStatus.Text = "Saving Changes:"
            .SB1.Refresh()
            ' After this point the deletions can no longer be rejected.
            DB.Tables("Parts").AcceptChanges()

            ' No cancel checks happen after the deletions are accepted, so the cancel button is
            ' hidden.
            .cmdCancelTask.Visible = False
            Main.Cursor = Cursors.WaitCursor
            .Refresh()
            .PB1.Value = 0
            ' Restarts the bar for the list-removal phase, one step per removed item.
            .PB1.Maximum = .lstPartList.SelectedItems.Count

            .lblStatus.Text = "Refreshing List:"
            .SB1.Refresh()
            With .lstPartList
                .BeginUpdate()
                Do Until .SelectedItems.Count = 0
                    .SelectedItems(0).Remove()
                    If xCV.NumberOfParts > 0 Then xCV.NumberOfParts -= 1
                    Main.PB1.PerformStep()
                Loop
                .EndUpdate()
            End With
        End With
        Enable_DeletingParts()

        With Main
            .PB1.Value = 0
            .PB1.Visible = False
            .lblStatus.Text = ""
            .SB1.Refresh()
        End With
        List_VehicleInformation()

        pbDeleteInProgress = False
        xActivity.DataChanged = True
        If xCS.SaveChangesRealtime = True Then Main.SaveDatabase()
        Main.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Works like Delete_SelectedPart, for BrokenParts rows and frmPartsBroken's list and count.
    ''' </summary>
    Public Sub Delete_SelectedBrokenPart()
        pbDeleteInProgress = True
        frmPartsBroken.Cursor = Cursors.WaitCursor

        For n As Integer = 0 To frmPartsBroken.lstPartList.SelectedItems.Count - 1
            DB.Tables("BrokenParts").Rows.Find(frmPartsBroken.lstPartList.SelectedItems(n).Tag).Delete()
        Next n
        ' Accepting removes the marked rows before their list items are removed below.
        DB.Tables("BrokenParts").AcceptChanges()

        With frmPartsBroken.lstPartList
            .BeginUpdate()
            Do Until .SelectedItems.Count = 0
                .SelectedItems(0).Remove()
                If xCV.NumberOfBrokenParts > 0 Then xCV.NumberOfBrokenParts -= 1
            Loop
            .EndUpdate()
        End With

        List_VehicleInformation()
        pbDeleteInProgress = False
        xActivity.DataChanged = True
        If xCS.SaveChangesRealtime = True Then Main.SaveDatabase()
        frmPartsBroken.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Works like Delete_SelectedPart_Progress, for BrokenParts, showing status on frmPartsBroken.
    ''' </summary>
    Public Sub Delete_SelectedBrokenPart_Progress()
        Disable_DeletingBrokenParts()
        pbDeleteInProgress = True
        frmPartsBroken.Cursor = Cursors.WaitCursor

        With frmPartsBroken
            .PB1.Maximum = .lstPartList.SelectedItems.Count
            .PB1.Style = ProgressBarStyle.Continuous
            .lblStatus.Text = "Deleting Broken Parts:"

            ' Tag holds the BrokenParts row ID; rows are only marked as deleted until the loop
            ' completes.
            For n As Integer = 0 To .lstPartList.SelectedItems.Count - 1
                DB.Tables("BrokenParts").Rows.Find(.lstPartList.SelectedItems(n).Tag).Delete()
                .PB1.PerformStep()
                Application.DoEvents()
                If pbCancelTask = True Then
                    ' Restores every BrokenParts row deleted since the last AcceptChanges; the
                    ' list is still untouched at this point.
                    DB.Tables("BrokenParts").RejectChanges()
                    .lblStatus.Text = ""
                    .PB1.Value = 0
                    .PB1.Visible = False
                    Enable_DeletingBrokenParts()
                    pbCancelTask = False
                    frmPartsBroken.Cursor = Cursors.Default
                    pbDeleteInProgress = False
                    Exit Sub
                End If

            Next n
            frmPartsBroken.Cursor = Cursors.WaitCursor
            .lblStatus.Text = "Saving Changes:"
            .ToolStrip2.Refresh()
            ' From here on the deletions are final in memory and cannot be rolled back.
            DB.Tables("BrokenParts").AcceptChanges()

            .PB1.Value = 0
            .PB1.Maximum = .lstPartList.SelectedItems.Count

            .lblStatus.Text = "Refreshing List:"
            .ToolStrip2.Refresh()
            With .lstPartList
                .BeginUpdate()
                Do Until .SelectedItems.Count = 0
                    .SelectedItems(0).Remove()
                    If xCV.NumberOfBrokenParts > 0 Then xCV.NumberOfBrokenParts -= 1
                    frmPartsBroken.PB1.PerformStep()
                Loop
                .EndUpdate()
            End With

            Enable_DeletingBrokenParts()

            .PB1.Value = 0
            .PB1.Visible = False
            .lblStatus.Text = ""
        End With
        List_VehicleInformation()

        pbDeleteInProgress = False
        xActivity.DataChanged = True
        If xCS.SaveChangesRealtime = True Then Main.SaveDatabase()

        frmPartsBroken.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Deletes all oil-change history rows of the current vehicle.
    ''' </summary>
    Public Sub Delete_OilHistory()
        Dim r As DataRow
        ' Select returns an array, so deleting rows while looping does not disturb the iteration.
        ' AcceptChanges then removes the rows from the table.
        For Each r In DB.Tables("OilChanges").Select("Vehicle = " & xCV.ID)
            r.Delete()
        Next r
        DB.Tables("OilChanges").AcceptChanges()
    End Sub

    ''' <summary>
    ''' Counts the rows straight from the table; the list views are not used. The filter is built by
    ''' joining text, so xCV.ID must be numeric.
    ''' </summary>
    Public Sub Count_BrokenParts()
        xCV.NumberOfBrokenParts = DB.Tables("BrokenParts").Select("Vehicle = " & xCV.ID).Length
    End Sub

    ''' <summary>
    ''' Rebuilds the label/value rows for the vehicle and then the overview. Empty strings act as
    ''' blank spacer rows.
    ''' </summary>
    Public Sub List_VehicleInformation()
        Clear_VehicleInformation()

        With Main.lstVehicleInfo
            .BeginUpdate()
            .Items.Add("Full Name")
            .Items(.Items.Count - 1).SubItems.Add(xCV.Name)
            .Items(.Items.Count - 1).ForeColor = Color.Navy

            ' VB compares Nothing as equal to "", so Engine, Transmission and VIN are skipped when
            ' they are Nothing, empty or "None".
            If xCV.Engine <> "None" And xCV.Engine <> "" And Len(xCV.Engine) <> 0 Then
                .Items.Add("Engine")
                .Items(.Items.Count - 1).SubItems.Add(xCV.Engine)
                .Items(.Items.Count - 1).ForeColor = Color.Navy
            End If

            If xCV.Transmission <> "None" And xCV.Transmission <> "" And Len(xCV.Transmission) <> 0 Then
                .Items.Add("Transmission")
                .Items(.Items.Count - 1).SubItems.Add(xCV.Transmission)
                .Items(.Items.Count - 1).ForeColor = Color.Navy
            End If

            If xCV.VIN <> "None" And xCV.VIN <> "" And Len(xCV.VIN) <> 0 Then
                .Items.Add("VIN")
                .Items(.Items.Count - 1).SubItems.Add(xCV.VIN)
                .Items(.Items.Count - 1).ForeColor = Color.Navy
            End If

            .Items.Add("")
            .Items.Add("Price")
            ' FormatCurrency uses the current culture's currency symbol and separators.
            .Items(.Items.Count - 1).SubItems.Add(FormatCurrency(xCV.Price, 2))
            .Items(.Items.Count - 1).ForeColor = Color.Navy

            .Items.Add("Date Purchased")
            .Items(.Items.Count - 1).SubItems.Add(CStr(xCV.DatePurchased))
            .Items(.Items.Count - 1).ForeColor = Color.Navy

            .Items.Add("Time Owned")
            .Items(.Items.Count - 1).SubItems.Add(xCV.TimeOwned)
            .Items(.Items.Count - 1).ForeColor = Color.Navy

            .Items.Add("")

            ' "###,##0" groups thousands and always shows at least one digit; for example, 1234567
            ' gives "1,234,567" and 0 gives "0".
            .Items.Add("Starting Mileage")
            .Items(.Items.Count - 1).SubItems.Add(Format(xCV.StartingMileage, "###,##0"))
            .Items(.Items.Count - 1).ForeColor = Color.Navy

            .Items.Add("Current Mileage")
            .Items(.Items.Count - 1).SubItems.Add(Format(xCV.CurrentMileage, "###,##0"))
            .Items(.Items.Count - 1).ForeColor = Color.Navy

            .Items.Add("Your Mileage")
            .Items(.Items.Count - 1).SubItems.Add(Format(xCV.CurrentMileage - xCV.StartingMileage, "###,##0"))
            .Items(.Items.Count - 1).ForeColor = Color.Navy
            .EndUpdate()
        End With
        List_OverView()
    End Sub

    ''' <summary>
    ''' Lists oil status and the part, broken part and open task counts from xCV. It shows the
    ''' counts as they stand, so it should run after the loaders that set them.
    ''' </summary>
    Public Sub List_OverView()
        Clear_Overview()
        With Main.lstOverview
            If xCV.EngineOil_Setup = True Then
                ' Positive miles left are green. Exactly 0 is red, and a negative value is shown
                ' as "Oil Miles Over" with the sign removed; for example, -250 shows 250.
                If xCV.EngineOil_MilesLeft > 0 Then
                    .Items.Add("Oil Miles Remaining")
                    .Items(.Items.Count - 1).SubItems.Add(Format(xCV.EngineOil_MilesLeft, "###,##0"))
                    .Items(.Items.Count - 1).ForeColor = Color.Green
                ElseIf xCV.EngineOil_MilesLeft = 0 Then
                    .Items.Add("Oil Miles Remaining")
                    .Items(.Items.Count - 1).SubItems.Add(Format(xCV.EngineOil_MilesLeft, "###,##0"))
                    .Items(.Items.Count - 1).ForeColor = Color.Red
                ElseIf xCV.EngineOil_MilesLeft < 0 Then
                    .Items.Add("Oil Miles Over")
                    .Items(.Items.Count - 1).SubItems.Add(Format(xCV.EngineOil_MilesLeft * -1, "###,##0"))
                    .Items(.Items.Count - 1).ForeColor = Color.Red
                End If

                .Items.Add("Oil Age")
                .Items(.Items.Count - 1).SubItems.Add(xCV.EngineOil_Age)
                .Items(.Items.Count - 1).ForeColor = Color.Navy
            Else
                .Items.Add("Oil Miles Left")
                .Items(.Items.Count - 1).SubItems.Add("Not Setup")
                .Items(.Items.Count - 1).ForeColor = Color.Black
            End If

            ' These counts are kept by Load_VehicleParts, the broken-part loaders,
            ' Count_BrokenParts, Load_VehicleTasks and the delete routines.
            .Items.Add("Installed Parts")
            .Items(.Items.Count - 1).SubItems.Add(CStr(xCV.NumberOfParts))
            .Items(.Items.Count - 1).ForeColor = Color.Navy

            .Items.Add("Broken Parts")
            .Items(.Items.Count - 1).SubItems.Add(CStr(xCV.NumberOfBrokenParts))
            .Items(.Items.Count - 1).ForeColor = Color.Navy

            .Items.Add("Incompleted Tasks")
            .Items(.Items.Count - 1).SubItems.Add(CStr(xCV.NumberOfTasks))
            .Items(.Items.Count - 1).ForeColor = Color.Navy

            .EndUpdate()
        End With
    End Sub

    ''' <summary>
    ''' Fills the vehicle combo box with names in VehicleList row order. That order matters because
    ''' the last vehicle is stored and restored as a combo box index.
    ''' </summary>
    Public Sub Load_AllVehicles()
        Main.cmbVehicles.Items.Clear()
        Clear_PartList()

        For Each VehicleRow As DataRow In DB.Tables("VehicleList").Rows
            Main.cmbVehicles.Items.Add(VehicleRow.Item("Name"))
        Next VehicleRow
    End Sub

    ''' <summary>
    ''' Looks up the selected name in VehicleList to get an ID, copies that Vehicles row into xCV,
    ''' then loads mileage, parts, broken parts, tasks and oil, and finally the info lists.
    ''' </summary>
    Public Sub Load_CurrentVehicle()
        Main.Cursor = Cursors.WaitCursor
        Clear_CurrentVehicle()

        xCV = Nothing
        Dim RowX As DataRow

        ' Single quotes are doubled for DataTable.Select's filter syntax; for example, Dad's Van
        ' becomes 'Dad''s Van'. Indexing with (0) throws if no row matches.
        RowX = DB.Tables("VehicleList").Select("Name = '" & Replace(CStr(Main.cmbVehicles.SelectedItem), "'", "''") & "'")(0)
        xCV.ID = CLng(RowX.Item("ID"))
        xCV.Name = CStr(RowX.Item("Name"))

        RowX = DB.Tables("Vehicles").Rows.Find(xCV.ID)
        xCV.Year = CStr(RowX.Item("Year"))
        xCV.Make = CStr(RowX.Item("Make"))
        xCV.Model = CStr(RowX.Item("Model"))
        ' "None" is stored as a placeholder; for those fields, xCV keeps the value it had after
        ' the reset above.
        If RowX.Item("Engine") <> "None" Then xCV.Engine = CStr(RowX.Item("Engine"))
        xCV.Transmission = CStr(RowX.Item("Transmission"))
        If RowX.Item("VIN") <> "None" Then xCV.VIN = CStr(RowX.Item("VIN"))
        xCV.DatePurchased = CDate(RowX.Item("DatePurchased"))
        xCV.Price = CSng(RowX.Item("Price"))
        xCV.StartingMileage = CLng(RowX.Item("StartingMileage"))
        xCV.CurrentMileage = CLng(RowX.Item("CurrentMileage"))
        If RowX.Item("Notes") <> "None" Then xCV.Notes = CStr(RowX.Item("Notes"))

        ' TimeOwned is the text PartAge builds from DatePurchased.
        xCV.TimeOwned = PartAge(xCV.DatePurchased, Nothing)

        ' The info lists come last because they show counts that the loaders before them set.
        ' GetPartImageID inside Load_VehicleParts reads xCV.CurrentMileage, which is already set
        ' here.
        Load_CurrentMileage()
        Load_VehicleParts()
        Load_VehicleBrokenParts()
        Load_VehicleTasks()
        Load_VehicleOil()

        List_VehicleInformation()
        Main.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds the current vehicle's part list from Parts, with progress and cancel support for
    ''' large tables. It then applies the stored sort and column widths.
    ''' </summary>
    Public Sub Load_VehicleParts()
        If pbDeleteInProgress = True Then Exit Sub

        ' With no stored values, the sort is column 0 with SortOrder value 1, which is Ascending.
        Dim SortColumn As Integer = CInt(RegSettings.GetValue("SortColumn", 0))
        Dim SortOrder As SortOrder = CType(RegSettings.GetValue("SortOrder", 1), SortOrder)
        Dim oneline As New ListViewItem
        Dim pimage_index As Integer = 0

        Dim i As Integer
        Dim RowPart As DataRow

        xCP.ID = 0

        Main.Cursor = Cursors.WaitCursor
        Main.lstResults.Items.Clear()
        Clear_PartInfo()
        Main.cmdValueParts.Visible = False

        ' The threshold counts every Parts row, not only this vehicle's. For example, 1,200 rows
        ' in total with 50 for this vehicle still shows the bar, with Maximum 1,200.
        If DB.Tables("Parts").Rows.Count > 1000 Then
            Main.lblStatus.Visible = True
            Main.PB1.Visible = True

            Main.lblStatus.Text = "Loading Part List:"
            Main.PB1.Style = ProgressBarStyle.Blocks
            Main.PB1.Maximum = DB.Tables("Parts").Rows.Count
            Main.PB1.Value = 0
            Main.SB1.Refresh()
            Disable_DeletingParts()
        End If

        pbResetQuickSearch = True

        With Main.lstPartList
            .BeginUpdate()
            ' In manual-sort mode, item 0 is kept. The For limit is evaluated once, so Items(1) is
            ' removed Count - 1 times, leaving only item 0. That item is removed after the
            ' rebuild.
            If pbPartListManualSort Then
                For i = 1 To .Items.Count - 1
                    .Items(1).Remove()
                Next i
                .Items(0).ImageIndex = -1
            Else
                .Items.Clear()
            End If

            ' The count covers only items actually added, so a cancelled load shows a partial
            ' count.
            xCV.NumberOfParts = 0
            For Each RowPart In DB.Tables("Parts").Select("Vehicle = " & xCV.ID)
                ' Each cell is chosen by the column's header text, so the cells follow whatever
                ' layout Load_PartListView built.
                For i = 0 To .Columns.Count - 1
                    If i = 0 Then
                        oneline.Text = GetPartItem(RowPart, .Columns(i).Text, 0)
                    Else
                        oneline.SubItems.Add(GetPartItem(RowPart, .Columns(i).Text, 0))
                    End If
                Next i
                ' The delete routines pass this Tag to Rows.Find, so it must be the row's primary
                ' key.
                oneline.Tag = RowPart.Item("ID")
                oneline.ImageIndex = GetPartImageID(RowPart)
                .Items.Add(oneline)

                xCV.NumberOfParts += 1
                ' A ListViewItem can belong to only one list, so a new one is needed for each row.
                oneline = New ListViewItem

                If Main.PB1.Visible = True Then
                    Main.PB1.PerformStep()
                    Application.DoEvents()
                End If

                ' On cancel, the loop stops; rows already added stay listed.
                If pbCancelTask = True Then
                    Main.lblStatus.Text = ""
                    Main.SB1.Refresh()
                    Main.PB1.Value = 0
                    Main.PB1.Visible = False
                    pbCancelTask = False
                    Exit For
                End If
            Next
        End With


        Main.TabControl2.TabPages(0).ImageIndex = pimage_index

        If pbPartListManualSort = True Then 'Manual Sort Going On
            Main.lstPartList.Items(0).Remove()
            pbPartListManualSort = False
        End If

        AutoSizeColumns_PartList()

        If Main.PB1.Visible = True Then
            Main.PB1.Value = 0
            Main.PB1.Visible = False
            Main.lblStatus.Text = ""
            Main.SB1.Refresh()
        End If
        ' Re-enables controls only under the same condition that disabled them above.
        If DB.Tables("Parts").Rows.Count > 1000 Then Enable_DeletingParts()

        Main.lstPartList.EndUpdate()

        ' Setting a comparer sorts the items at once. Clearing it afterwards keeps that order
        ' without re-sorting on later changes.
        Main.lstPartList.ListViewItemSorter = New ListViewItemComparer(SortColumn, SortOrder)
        Main.lstPartList.ListViewItemSorter = Nothing
        Main.Cursor = Cursors.Default

        Main.lstPartList_MouseMove(Main, Nothing)
        ' Recounts broken parts from the table, since this routine does not load that list.
        Count_BrokenParts()
    End Sub

    ''' <summary>
    ''' Rebuilds frmPartsBroken's list from BrokenParts for the current vehicle, with progress on
    ''' that form. Unlike Load_VehicleBrokenParts_Main, it applies no sort.
    ''' </summary>
    Public Sub Load_VehicleBrokenParts()
        If pbDeleteInProgress = True Then Exit Sub
        Dim i As Integer
        Dim RowPart As DataRow
        Dim oneline As New ListViewItem

        frmPartsBroken.Clear_PartInfo()
        frmPartsBroken.cmdValueParts.Visible = False

        ' Raised for the whole fill, so nested calls to this loader, the other loaders and
        ' Clear_PartInfo return at once until it is cleared at the end.
        pbDeleteInProgress = True

        xBP.ID = 0

        frmPartsBroken.Cursor = Cursors.WaitCursor

        If DB.Tables("BrokenParts").Rows.Count > 1000 Then
            frmPartsBroken.lblStatus.Visible = True
            frmPartsBroken.PB1.Visible = True

            frmPartsBroken.lblStatus.Text = "Loading Broken Parts:"
            frmPartsBroken.PB1.Style = ProgressBarStyle.Blocks
            frmPartsBroken.PB1.Maximum = DB.Tables("BrokenParts").Rows.Count
            frmPartsBroken.PB1.Value = 0
            Disable_DeletingBrokenParts()
        End If

        Application.DoEvents()
        frmPartsBroken.ToolStrip2.Refresh()

        pbResetQuickSearch = True

        ' Uses the same manual-sort handling as Load_VehicleParts: item 0 is kept during the fill
        ' and removed after it.
        With frmPartsBroken.lstPartList
            .BeginUpdate()
            If pbPartListManualSort Then
                For i = 1 To .Items.Count - 1
                    .Items(1).Remove()
                Next i
                .Items(0).ImageIndex = -1
            Else
                .Items.Clear()
            End If

            xCV.NumberOfBrokenParts = 0
            For Each RowPart In DB.Tables("BrokenParts").Select("Vehicle = " & xCV.ID)
                If RowPart.Item("Vehicle") = xCV.ID Then
                    For i = 0 To .Columns.Count - 1
                        If i = 0 Then
                            oneline.Text = GetBrokenPartItem(RowPart, .Columns(i).Text, 0)
                        Else
                            oneline.SubItems.Add(GetBrokenPartItem(RowPart, .Columns(i).Text, 0))
                        End If
                    Next i
                    oneline.Tag = RowPart.Item("ID")
                    oneline.ImageIndex = 0
                    .Items.Add(oneline)
                    xCV.NumberOfBrokenParts += 1
                    oneline = New ListViewItem
                End If

                If frmPartsBroken.PB1.Visible = True Then
                    frmPartsBroken.PB1.PerformStep()
                    Application.DoEvents()
                End If

                If pbCancelTask = True Then
                    pbCancelTask = False
                    Exit For
                End If
            Next
        End With

        If pbPartListManualSort = True Then 'Manual Sort Going On
            frmPartsBroken.lstPartList.Items(0).Remove()
            pbPartListManualSort = False
        End If

        AutoSizeColumns_BrokenPartList()

        frmPartsBroken.PB1.Value = 0
        frmPartsBroken.PB1.Visible = False
        frmPartsBroken.lblStatus.Text = ""
        Application.DoEvents()
        If DB.Tables("BrokenParts").Rows.Count > 1000 Then Enable_DeletingBrokenParts()

        frmPartsBroken.lstPartList.EndUpdate()
        frmPartsBroken.Cursor = Cursors.Default

        Count_BrokenParts()

        pbDeleteInProgress = False

        ' Runs the list's selection handler once after the rebuild.
        frmPartsBroken.lstPartList_SelectedIndexChanged(Main, Nothing)
    End Sub

    ''' <summary>
    ''' Fills the same broken-part list as Load_VehicleBrokenParts, but shows progress on Main and
    ''' locks Main's controls. It also sorts with the same stored settings as the part list.
    ''' </summary>
    Public Sub Load_VehicleBrokenParts_Main()
        If pbDeleteInProgress = True Then Exit Sub
        Dim SortColumn As Integer = CInt(RegSettings.GetValue("SortColumn", 0))
        Dim SortOrder As SortOrder = CType(RegSettings.GetValue("SortOrder", 1), SortOrder)
        Dim oneline As New ListViewItem

        frmPartsBroken.Clear_PartInfo()
        frmPartsBroken.cmdValueParts.Visible = False

        xBP.ID = 0

        Main.Cursor = Cursors.WaitCursor

        ' As in the other loaders, the threshold counts all BrokenParts rows, not only this
        ' vehicle's.
        If DB.Tables("BrokenParts").Rows.Count > 1000 Then
            Main.lblStatus.Visible = True
            Main.PB1.Visible = True

            Main.lblStatus.Text = "Loading Broken Parts:"
            Main.PB1.Style = ProgressBarStyle.Blocks
            Main.PB1.Maximum = DB.Tables("BrokenParts").Rows.Count
            Main.PB1.Value = 0
            Main.SB1.Refresh()
            Disable_DeletingParts()
        End If
        Application.DoEvents()

        pbResetQuickSearch = True

        Dim i As Integer

        With frmPartsBroken.lstPartList
            ' Here the list is cleared without manual-sort handling, yet item 0 is still removed
            ' below if pbPartListManualSort is set.
            xCV.NumberOfBrokenParts = 0
            .Items.Clear()
            .BeginUpdate()
            Dim RowPart As DataRow
            For Each RowPart In DB.Tables("BrokenParts").Select("Vehicle = " & xCV.ID)
                For i = 0 To .Columns.Count - 1
                    If i = 0 Then
                        oneline.Text = GetBrokenPartItem(RowPart, .Columns(i).Text, 0)
                    Else
                        oneline.SubItems.Add(GetBrokenPartItem(RowPart, .Columns(i).Text, 0))
                    End If
                Next i
                oneline.Tag = RowPart.Item("ID")
                oneline.ImageIndex = 0
                .Items.Add(oneline)
                xCV.NumberOfBrokenParts += 1
                oneline = New ListViewItem

                If Main.PB1.Visible = True Then
                    Main.PB1.PerformStep()
                    Application.DoEvents()
                End If

                If pbCancelTask = True Then
                    pbCancelTask = False
                    Exit For
                End If
            Next
        End With

        If pbPartListManualSort = True Then 'Manual Sort Going On
            frmPartsBroken.lstPartList.Items(0).Remove()
            pbPartListManualSort = False
        End If

        AutoSizeColumns_BrokenPartList()

        Main.PB1.Value = 0
        Main.PB1.Visible = False
        Main.lblStatus.Text = ""
        Application.DoEvents()
        If DB.Tables("BrokenParts").Rows.Count > 1000 Then Enable_DeletingParts()

        frmPartsBroken.lstPartList.EndUpdate()

        ' Sorts once with the stored column and order, then detaches the comparer.
        frmPartsBroken.lstPartList.ListViewItemSorter = New ListViewItemComparer(SortColumn, SortOrder)
        frmPartsBroken.lstPartList.ListViewItemSorter = Nothing
        Main.Cursor = Cursors.Default

        Count_BrokenParts()

        frmPartsBroken.lstPartList_SelectedIndexChanged(Main, Nothing)
    End Sub

    ''' <summary>
    ''' Sizes the broken-part columns. With the option on and a non-empty list, each column fits its
    ''' content, except "Mileage", which fits its header. Otherwise the stored or default widths are
    ''' restored.
    ''' </summary>
    Public Sub AutoSizeColumns_BrokenPartList()
        Dim n As Integer
        ' An empty list always uses the stored widths, even with the option on.
        If xCS.AutosizeBrokenPartColumns = True And frmPartsBroken.lstPartList.Items.Count <> 0 Then
            For n = 0 To xBLV.PartListColumns.Count - 1
                If xBLV.PartListColumns.Item(n).Text = "Mileage" Then
                    xBLV.PartListColumns.Item(n).AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                Else
                    xBLV.PartListColumns.Item(n).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                End If
            Next n
        Else
            Dim str As String
            ' The loop runs once per name in PartListColumns_PartList, the same count as the
            ' headers added in Load_BrokenPartListView.
            For n = 0 To xBLV.PartListColumns_PartList.Items.Count - 1
                ' The name is taken at each header's DisplayIndex, not its collection index. A
                ' header dragged to display position 0 gets the width stored for the name at
                ' position "0".
                str = CStr(RegBLC.GetValue(CStr(xBLV.PartListColumns.Item(n).DisplayIndex), Name_DefaultBrokenPartListColumns(xBLV.PartListColumns.Item(n).DisplayIndex)))
                If RegBLC_Sizes.GetValue(str, 0) = 0 Then
                    xBLV.PartListColumns.Item(n).Width = Get_DefaultBrokenColumnSize(str)
                Else
                    xBLV.PartListColumns.Item(n).Width = CInt(RegBLC_Sizes.GetValue(str))
                End If
            Next n
        End If
    End Sub

    ''' <summary>
    ''' Does the same as AutoSizeColumns_BrokenPartList for Main's part list, xPLV and the part
    ''' registry keys.
    ''' </summary>
    Public Sub AutoSizeColumns_PartList()
        Dim n As Integer
        If xCS.AutosizePartColumns = True And Main.lstPartList.Items.Count <> 0 Then
            For n = 0 To xPLV.PartListColumns.Count - 1
                If xPLV.PartListColumns.Item(n).Text = "Mileage" Then
                    xPLV.PartListColumns.Item(n).AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                Else
                    xPLV.PartListColumns.Item(n).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                End If
            Next n
        Else
            Dim str As String
            For n = 0 To xPLV.PartListColumns_PartList.Items.Count - 1
                str = CStr(RegPLC.GetValue(CStr(xPLV.PartListColumns.Item(n).DisplayIndex), Name_DefaultPartListColumns(xPLV.PartListColumns.Item(n).DisplayIndex)))
                If RegPLC_Sizes.GetValue(str, 0) = 0 Then
                    xPLV.PartListColumns.Item(n).Width = Get_DefaultColumnSize(str)
                Else
                    xPLV.PartListColumns.Item(n).Width = CInt(RegPLC_Sizes.GetValue(str))
                End If
            Next n
        End If
    End Sub

    ''' <summary>
    ''' Splits the current mileage into six one-digit boxes.
    ''' </summary>
    Public Sub Load_CurrentMileage()
        With Main
            ' "000000" pads to six digits, so 12345 shows as 0,1,2,3,4,5. Beyond 999,999 the text
            ' gets longer and only its first six characters appear; for example, 1234567 shows
            ' 1,2,3,4,5,6.
            .txtVMiles1.Text = Mid(Format(xCV.CurrentMileage, "000000"), 1, 1)
            .txtVMiles2.Text = Mid(Format(xCV.CurrentMileage, "000000"), 2, 1)
            .txtVMiles3.Text = Mid(Format(xCV.CurrentMileage, "000000"), 3, 1)
            .txtVMiles4.Text = Mid(Format(xCV.CurrentMileage, "000000"), 4, 1)
            .txtVMiles5.Text = Mid(Format(xCV.CurrentMileage, "000000"), 5, 1)
            .txtVMiles6.Text = Mid(Format(xCV.CurrentMileage, "000000"), 6, 1)
        End With
    End Sub

    ''' <summary>
    ''' Shows the oil figures and sets the engine picture and tab image. The split into digit boxes
    ''' works as in Load_CurrentMileage; a negative value shows its minus sign in the first box, for
    ''' example -50 gives "-000050".
    ''' </summary>
    Public Sub Load_OilMileage()
        With Main
            .txtOMiles1.Text = Mid(Format(xCV.EngineOil_Mileage, "000000"), 1, 1)
            .txtOMiles2.Text = Mid(Format(xCV.EngineOil_Mileage, "000000"), 2, 1)
            .txtOMiles3.Text = Mid(Format(xCV.EngineOil_Mileage, "000000"), 3, 1)
            .txtOMiles4.Text = Mid(Format(xCV.EngineOil_Mileage, "000000"), 4, 1)
            .txtOMiles5.Text = Mid(Format(xCV.EngineOil_Mileage, "000000"), 5, 1)
            .txtOMiles6.Text = Mid(Format(xCV.EngineOil_Mileage, "000000"), 6, 1)
            .txtOilDateInstalled.Text = CStr(xCV.EngineOil_DateInstalled)
            .txtOilStartingMileage.Text = Format(xCV.EngineOil_StartingMileage, "###,##0")
            .txtOilMilesLeft.Text = Format(xCV.EngineOil_MilesLeft, "###,##0")
            .txtOilMilesOnOil.Text = Format(xCV.EngineOil_Mileage, "###,##0")
            .txtOilLifeTime.Text = Format(xCV.EngineOil_LifeTime, "###,##0")
            .txtOilAge.Text = xCV.EngineOil_Age
        End With
        ' Three states: miles left and set up gives image 0; not set up gives image 3, the same as
        ' Disable_Oil; set up with 0 or fewer miles left gives the error picture and image 2.
        If xCV.EngineOil_MilesLeft > 0 And xCV.EngineOil_Setup = True Then
            Main.picEngine.Enabled = True
            Main.TabControl2.TabPages(1).ImageIndex = 0
        ElseIf xCV.EngineOil_Setup = False Then
            Main.picEngine.Enabled = False
            Main.picEngineNotSetup.Visible = True
            Main.TabControl2.TabPages(1).ImageIndex = 3
        Else
            Main.picEngine.Enabled = False
            Main.picEngineError.Visible = True
            Main.TabControl2.TabPages(1).ImageIndex = 2
        End If

        ' The warning box appears only when the window is minimized and oil notices are on.
        If xCV.EngineOil_MilesLeft <= 0 And Main.WindowState = FormWindowState.Minimized And xCS.NotifyOil = True Then
            MsgBox("'" & xCV.Name & "' needs an oil change", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the task list for the current vehicle. Open tasks are counted in xCV.NumberOfTasks;
    ''' completed ones are listed checked but not counted.
    ''' </summary>
    Public Sub Load_VehicleTasks()
        Dim oneline As New ListViewItem
        Dim SubLine As New ListViewItem.ListViewSubItemCollection(oneline)
        Dim RowTask As DataRow

        ' LoadingTaskList stays True while items are added, including the Checked assignments on
        ' completed tasks, and is cleared at the end.
        xActivity.LoadingTaskList = True
        xActivity.TasksDisplayed = False

        Clear_Tasks()
        xCV.NumberOfTasks = 0

        Dim tblTasks As DataTable = DB.Tables("Tasks")

        With Main.lstTasks
            If tblTasks.Rows.Count > 0 Then
                .BeginUpdate()

                'Load Up the Groups IF need be
                '==============================
                If xCS.TaskListStandard = False Then
                    .ShowGroups = True
                    ' Groups are reached by index below, so the order they are added in sets the
                    ' meaning: 0 high priority, 1 to-do, 2 completed. Clear_Tasks removes old
                    ' groups first so these indexes stay valid.
                    .Groups.Add("Group0", "High Priority")
                    .Groups.Add("Group1", "To-Do")
                    .Groups.Add("Group2", "Completed")
                Else
                    .ShowGroups = False
                End If

                ' The emptiness test above counts all vehicles' tasks. A vehicle with no tasks
                ' simply adds no items.
                For Each RowTask In tblTasks.Select("Vehicle = " & xCV.ID)
                    oneline = New ListViewItem
                    SubLine = New ListViewItem.ListViewSubItemCollection(oneline)
                    oneline.Tag = RowTask.Item("ID")
                    oneline.Text = CStr(RowTask.Item("Task"))

                    oneline.SubItems.Add(RowTask.Item("Date"))

                    'Load the task to the list view
                    If RowTask.Item("Completed") = False Then
                        ' An open task starts in group 1 and moves to group 0, shown in blue, when
                        ' it has priority.
                        If .ShowGroups = True Then oneline.Group = .Groups(1)
                        If RowTask.Item("Priority") = True Then
                            If .ShowGroups = True Then oneline.Group = .Groups(0)
                            oneline.ForeColor = Color.Blue
                        End If
                        .Items.Add(oneline)
                        ' Only open tasks are counted.
                        xCV.NumberOfTasks += 1
                    Else
                        'Completed task lists here Please
                        oneline.Checked = True
                        If .ShowGroups = True Then oneline.Group = .Groups(2)
                        oneline.ForeColor = Color.Green
                        If RowTask.Item("Priority") = True Then
                            oneline.ForeColor = Color.DarkGreen
                        End If
                        .Items.Add(oneline)
                    End If
                Next RowTask
            End If
            .EndUpdate()
        End With
        xActivity.LoadingTaskList = False
    End Sub

    ''' <summary>
    ''' Lists the vehicle's oil-change history with the row ID in each item's Tag; a new item is
    ''' made for every row.
    ''' </summary>
    Public Sub Load_OilChanges()
        Clear_OilChanges()
        Dim Line As New ListViewItem

        For Each Row As DataRow In DB.Tables("OilChanges").Select("Vehicle = " & xCV.ID)
            Line.Text = CStr(Row.Item("DateInstalled"))
            Line.SubItems.Add(Row.Item("DateChanged"))
            Line.SubItems.Add(Row.Item("Age"))
            Line.SubItems.Add(Format(Row.Item("StartingMileage"), "###,##0"))
            Line.SubItems.Add(Format(Row.Item("EndingMileage"), "###,##0"))
            Line.SubItems.Add(Format(Row.Item("MilesOnOil"), "###,##0"))
            Line.Tag = Row.Item("ID")
            Main.lstOilChange.Items.Add(Line)
            Line = New ListViewItem
        Next Row
    End Sub

    ''' <summary>
    ''' Loads the first Oil row for the vehicle into xCV, or switches the oil controls to "not set
    ''' up" when there is none.
    ''' </summary>
    Public Sub Load_VehicleOil()
        If DB.Tables("Oil").Select("Vehicle = " & xCV.ID).Length = 0 Then
            xCV.EngineOil_Setup = False
            Disable_Oil()
        Else
            ' Uses the same arithmetic as Apply_CurrentMileage: miles on oil = current mileage −
            ' starting mileage, and miles left = lifetime − miles on oil.
            Dim RowX As DataRow = DB.Tables("Oil").Select("Vehicle = " & xCV.ID)(0)
            xCV.EngineOil_Setup = True
            xCV.EngineOil_DateInstalled = CDate(RowX.Item("DateInstalled"))
            xCV.EngineOil_Age = PartAge(xCV.EngineOil_DateInstalled, Nothing)
            xCV.EngineOil_StartingMileage = CSng(RowX.Item("StartingMileage"))
            xCV.EngineOil_LifeTime = CSng(RowX.Item("LifeTime"))

            xCV.EngineOil_Mileage = xCV.CurrentMileage - xCV.EngineOil_StartingMileage
            xCV.EngineOil_MilesLeft = xCV.EngineOil_LifeTime - xCV.EngineOil_Mileage

            ' The history is loaded before Enable_Oil, which enables the clear-history button only
            ' when lstOilChange has items.
            Load_OilChanges()
            Load_OilMileage()
            Enable_Oil()
        End If
    End Sub

    ''' <summary>
    ''' Stores the combo box index, not the vehicle ID, in the Settings row named 'Last Vehicle'.
    ''' Indexing with (0) throws if that row is missing, and -1 is stored when nothing is selected.
    ''' </summary>
    Public Sub Save_LastVehicleSelected()
        Dim tblSettings As DataTable = DB.Tables("Settings")
        With tblSettings.Select("Setting = 'Last Vehicle'")(0)
            ' Accepting the row at once leaves no pending change.
            .Item("Value") = Main.cmbVehicles.SelectedIndex
            .AcceptChanges()
        End With
    End Sub

    ''' <summary>
    ''' Restores the stored index into the combo box, so the result depends on VehicleList keeping
    ''' its row order.
    ''' </summary>
    Public Sub Select_LastVehicleSelected()
        Dim tblSettings As DataTable = DB.Tables("Settings")
        With tblSettings.Select("Setting = 'Last Vehicle'")(0)
            ' ComboBox throws if the index is below -1 or past the last item; -1 clears the
            ' selection.
            Main.cmbVehicles.SelectedIndex = CInt(.Item("Value"))
        End With
    End Sub

    ''' <summary>
    ''' Restores the stored tab only after startup has finished and a vehicle is selected; otherwise
    ''' it selects the first tab.
    ''' </summary>
    Public Sub Select_LastVehicleWindow()
        If pbStartupComplete = False Then Exit Sub
        If Main.cmbVehicles.SelectedIndex >= 0 Then
            Main.TabControl2.SelectedIndex = CInt(RegSettings.GetValue("LastVehicleWindow", 0))
        Else
            Main.TabControl2.SelectedIndex = 0
        End If
    End Sub

#Region "===================== <<< Clear_ >>> ====================="
    ''' <summary>
    ''' Empties both info lists and resets their second column width to 60. Nothing happens while
    ''' pbDeleteInProgress is set or when both lists are already empty.
    ''' </summary>
    Public Sub Clear_PartInfo()
        If pbDeleteInProgress = True Then Exit Sub
        ' The width is only reset when there was something to clear.
        If Main.lstPartInfo.Items.Count > 0 Or Main.lstPartInfo2.Items.Count > 0 Then
            With Main
                .lstPartInfo.Items.Clear()
                .lstPartInfo.Columns(1).Width = 60

                .lstPartInfo2.Items.Clear()
                .lstPartInfo2.Columns(1).Width = 60
            End With
        End If
    End Sub

    ''' <summary>
    ''' Also called by Load_AllVehicles, so the part lists are empty before a vehicle is chosen.
    ''' </summary>
    Public Sub Clear_PartList()
        Main.lstPartList.Items.Clear()
        Main.lstResults.Items.Clear()
        Clear_PartInfo()
    End Sub

    ''' <summary>
    ''' Resets xCV and blanks every view that holds per-vehicle data, leaving the oil controls in
    ''' the not-set-up state.
    ''' </summary>
    Public Sub Clear_CurrentVehicle()
        xCV.ClearVehicle()
        Clear_VehicleInformation()
        Clear_Overview()
        Clear_PartList()
        Clear_Tasks()
        Clear_OilChanges()
        Clear_CurrentMileage()
        Clear_OilMileage()
        Disable_Oil()
    End Sub

    ''' <summary>
    ''' Clears both items and groups.
    ''' </summary>
    Public Sub Clear_Tasks()
        Main.lstTasks.Items.Clear()
        ' Removing the groups lets Load_VehicleTasks add them again at indexes 0 to 2.
        Main.lstTasks.Groups.Clear()
    End Sub

    ''' <summary>
    ''' With the history list empty, clearing it is disabled too.
    ''' </summary>
    Public Sub Clear_OilChanges()
        Main.lstOilChange.Items.Clear()
        Main.cmdOilClearHistory.Enabled = False
    End Sub

    ''' <summary>
    ''' Locks the six odometer boxes as white-on-black read-only fields showing 000000 and resets
    ''' the update button's caption.
    ''' </summary>
    Public Sub Clear_CurrentMileage()
        With Main
            .txtVMiles1.ReadOnly = True
            .txtVMiles1.BackColor = Color.Black
            .txtVMiles1.ForeColor = Color.White

            .txtVMiles2.ReadOnly = True
            .txtVMiles2.BackColor = Color.Black
            .txtVMiles2.ForeColor = Color.White

            .txtVMiles3.ReadOnly = True
            .txtVMiles3.BackColor = Color.Black
            .txtVMiles3.ForeColor = Color.White

            .txtVMiles4.ReadOnly = True
            .txtVMiles4.BackColor = Color.Black
            .txtVMiles4.ForeColor = Color.White

            .txtVMiles5.ReadOnly = True
            .txtVMiles5.BackColor = Color.Black
            .txtVMiles5.ForeColor = Color.White

            .txtVMiles6.ReadOnly = True
            .txtVMiles6.BackColor = Color.Black
            .txtVMiles6.ForeColor = Color.White

            .txtVMiles1.Text = "0"
            .txtVMiles2.Text = "0"
            .txtVMiles3.Text = "0"
            .txtVMiles4.Text = "0"
            .txtVMiles5.Text = "0"
            .txtVMiles6.Text = "0"

            .cmdUpdateMileage.Text = "Update"
        End With
    End Sub

    ''' <summary>
    ''' Zeros the oil digit boxes and blanks the oil detail fields.
    ''' </summary>
    Public Sub Clear_OilMileage()
        With Main
            .txtOMiles1.Text = "0"
            .txtOMiles2.Text = "0"
            .txtOMiles3.Text = "0"
            .txtOMiles4.Text = "0"
            .txtOMiles5.Text = "0"
            .txtOMiles6.Text = "0"

            .cmdUpdateMileage.Text = "Update"

            .txtOilDateInstalled.Text = ""
            .txtOilStartingMileage.Text = ""
            .txtOilMilesOnOil.Text = ""
            .txtOilMilesLeft.Text = ""
            .txtOilLifeTime.Text = ""
            .txtOilAge.Text = ""
        End With
    End Sub

    Public Sub Clear_VehicleInformation()
        Main.lstVehicleInfo.Items.Clear()
    End Sub

    Public Sub Clear_Overview()
        Main.lstOverview.Items.Clear()
    End Sub
#End Region


#Region "===================== <<< Disable_ >>> ==================="
    ''' <summary>
    ''' Locks the controls that act on a vehicle and resets the odometer. When the last tab is not
    ''' remembered, the first tab is selected first.
    ''' </summary>
    Public Sub Disable_MainWindow()
        With Main
            ' The tab is chosen before TabControl2 is disabled.
            If xCS.RememberLastVehicleWindow = False Then .TabControl2.SelectTab(0)
            .tsbVehicle_Edit.Enabled = False
            .tsbVehicle_Delete.Enabled = False
            .TabControl2.Enabled = False
            .cmdUpdateMileage.Enabled = False
            .cmdSetupOil.Enabled = False

            .txtVMiles1.Enabled = False
            .txtVMiles2.Enabled = False
            .txtVMiles3.Enabled = False
            .txtVMiles4.Enabled = False
            .txtVMiles5.Enabled = False
            .txtVMiles6.Enabled = False
        End With
        Clear_CurrentMileage()
    End Sub

    ''' <summary>
    ''' Reverses Disable_MainWindow; the odometer digits are not reloaded here.
    ''' </summary>
    Public Sub Enable_MainWindow()
        With Main
            If xCS.RememberLastVehicleWindow = False Then .TabControl2.SelectTab(0)
            .tsbVehicle_Edit.Enabled = True
            .tsbVehicle_Delete.Enabled = True
            .TabControl2.Enabled = True
            .cmdUpdateMileage.Enabled = True
            .cmdSetupOil.Enabled = True

            .txtVMiles1.Enabled = True
            .txtVMiles2.Enabled = True
            .txtVMiles3.Enabled = True
            .txtVMiles4.Enabled = True
            .txtVMiles5.Enabled = True
            .txtVMiles6.Enabled = True
        End With
    End Sub

    ''' <summary>
    ''' Puts the oil area into its not-set-up state: fields cleared, inputs disabled, captions
    ''' switched to setup wording.
    ''' </summary>
    Public Sub Disable_Oil()
        With Main
            Clear_OilMileage()
            .picEngine.Enabled = False
            .picEngineNotSetup.Visible = True
            ' Tab image 3 is the same index Load_OilMileage uses for the not-set-up case.
            .TabControl2.TabPages(1).ImageIndex = 3
            .gbCurrentOil.Enabled = False
            .lblOilMileage.Enabled = False
            .txtOMiles1.Enabled = False
            .txtOMiles2.Enabled = False
            .txtOMiles3.Enabled = False
            .txtOMiles4.Enabled = False
            .txtOMiles5.Enabled = False
            .txtOMiles6.Enabled = False
            .cmdSetupOil.Text = "Setup"
            .cmdOilClearHistory.Enabled = False
            .cmdOilEdit.Enabled = False
            .cmdOilChange.Text = "Setup Oil"
        End With
    End Sub

    ''' <summary>
    ''' Unlocks the oil area and switches the captions to change wording.
    ''' </summary>
    Public Sub Enable_Oil()
        With Main
            .picEngineNotSetup.Visible = False
            .gbCurrentOil.Enabled = True
            .lblOilMileage.Enabled = True
            .txtOMiles1.Enabled = True
            .txtOMiles2.Enabled = True
            .txtOMiles3.Enabled = True
            .txtOMiles4.Enabled = True
            .txtOMiles5.Enabled = True
            .txtOMiles6.Enabled = True
            .cmdSetupOil.Text = "Change"
            ' Clear-history is enabled only when there is history, which is why Load_VehicleOil
            ' fills the list first.
            If .lstOilChange.Items.Count > 0 Then .cmdOilClearHistory.Enabled = True
            .cmdOilEdit.Enabled = True
            .cmdOilChange.Text = "Change Oil"
        End With
    End Sub

    ''' <summary>
    ''' Locks tabs, menu and vehicle choice while long loops pump messages with DoEvents, so the
    ''' vehicle or view cannot change partway through.
    ''' </summary>
    Public Sub Disable_DeletingParts()
        With Main
            .TabControl2.Enabled = False
            .MenuStrip1.Enabled = False
            .cmbVehicles.Enabled = False
        End With
    End Sub

    Public Sub Enable_DeletingParts()
        With Main
            .TabControl2.Enabled = True
            .MenuStrip1.Enabled = True
            .cmbVehicles.Enabled = True
        End With
    End Sub

    ''' <summary>
    ''' Locks frmPartsBroken's toolbar buttons and list for the same reason during long broken-part
    ''' operations.
    ''' </summary>
    Public Sub Disable_DeletingBrokenParts()
        With frmPartsBroken
            .tsbPart_Add.Enabled = False
            .tsbPart_Edit.Enabled = False
            .tsbPart_Delete.Enabled = False
            .tsbPart_Copy.Enabled = False
            .tsbPart_Broken.Enabled = False
            .tsbPart_Find.Enabled = False
            .tsbPart_Setup.Enabled = False
            .tsbPart_View.Enabled = False
            .lstPartList.Enabled = False
        End With
    End Sub

    Public Sub Enable_DeletingBrokenParts()
        With frmPartsBroken
            .tsbPart_Add.Enabled = True
            .tsbPart_Edit.Enabled = True
            .tsbPart_Delete.Enabled = True
            .tsbPart_Copy.Enabled = True
            .tsbPart_Broken.Enabled = True
            .tsbPart_Find.Enabled = True
            .tsbPart_Setup.Enabled = True
            .tsbPart_View.Enabled = True
            .lstPartList.Enabled = True
        End With
    End Sub
#End Region

End Module
