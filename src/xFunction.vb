''' <summary>
''' Provides shared helpers for a vehicle and parts tracker: file-open dialogs, building and
''' checking the XML-backed DataSet, centering forms, age and warranty text, Yes/No confirmations,
''' and the label tables behind the part list columns. CreateDatabase defines twelve tables whose
''' Vehicle columns hang off Vehicles.ID. VerifyDatabase accepts a file only if those twelve table
''' names read back and the first Header row holds the application title. The labels returned by the
''' Name functions also serve as keys in the column-size functions, GetPartItem and
''' GetBrokenPartItem, so a label must be spelled the same everywhere. GetPartItem,
''' GetBrokenPartItem and WarrantyLeft read the xCV, xCP and xBP objects and write into text boxes
''' on several forms.
''' </summary>
Module xFunction
    ''' <summary>
    ''' Shows the open dialog on Main, first applying a starting folder and file name if they are
    ''' given. OK starts True and nothing reassigns it, so callers get True whatever the user does
    ''' in the dialog; the chosen path stays on Main.dlgOpen itself.
    ''' </summary>
    Function GetFile(Optional ByVal Directory As String = "", Optional ByVal FileName As String = "") As Boolean
        Dim OK As Boolean = True
        With Main.dlgOpen
            ' An empty argument leaves the dialog's current InitialDirectory alone, so a folder
            ' set by an earlier call carries over.
            If Directory <> "" Then
                .InitialDirectory = Directory
            End If
            ' Same rule for the name: "" keeps whatever FileName the dialog last held, which may
            ' be the previously chosen file.
            If FileName <> "" Then
                .FileName = FileName
            End If
            ' ShowDialog is modal, so this line blocks until the user closes the dialog; its
            ' DialogResult is discarded here.
            .ShowDialog()
        End With
        Return OK
    End Function
    ''' <summary>
    ''' Same steps as GetFile, but on the dialog owned by frmNoDatabase, for use while Main's dialog
    ''' is not the one shown.
    ''' </summary>
    Function GetFile2(Optional ByVal Directory As String = "", Optional ByVal FileName As String = "") As Boolean
        Dim OK As Boolean = True
        With frmNoDatabase.dlgOpen
            If Directory <> "" Then
                .InitialDirectory = Directory
            End If
            If FileName <> "" Then
                .FileName = FileName
            End If
            .ShowDialog()
        End With
        Return OK
    End Function
#Region "DataBase"
    ''' <summary>
    ''' Builds the complete empty schema in memory, seeds the Header and Settings rows, wires the
    ''' Vehicles relations, and writes the result to Filename when one is given. The DataSet is
    ''' returned even if writing fails, so the caller can still work with it in memory.
    ''' </summary>
    Function CreateDatabase(Optional ByVal Filename As String = "") As DataSet
        Dim NewDataSet As New DataSet
        With NewDataSet

            '-------------------------------- Header --------------------------------
            .Tables.Add("Header")
            ' Header holds key/value pairs that identify which application wrote the file;
            ' VerifyDatabase checks its first row.
            With .Tables("Header")
                .Columns.Add("ID", GetType(Integer))
                ' With seed 1 and the default step of 1, rows added to an empty table get IDs 1,
                ' 2, 3 and so on; every table here uses the same ID pattern.
                .Columns("ID").AutoIncrement = True
                .Columns("ID").AutoIncrementSeed = 1
                .Columns.Add("Setting", GetType(String))
                .Columns.Add("Value", GetType(String))
                ' Making ID the primary key gives each table a unique constraint, which the
                ' Vehicles relations below need on the parent side and which enables Rows.Find by
                ' ID.
                .PrimaryKey = New DataColumn() {.Columns("ID")}
                ' Accepting here puts the table in a clean state before any rows exist, so the
                ' seeded rows below are the only pending additions.
                .AcceptChanges()

                ' NewRows(1) declares two elements, indexes 0 and 1, one per seeded row.
                Dim NewRows(1) As DataRow

                NewRows(0) = .NewRow
                ' Row 0 must stay the "Application" row, because VerifyDatabase reads Rows(0) and
                ' compares its Value to the application title.
                NewRows(0).Item("Setting") = "Application"
                NewRows(0).Item("Value") = My.Application.Info.Title
                .Rows.Add(NewRows(0))

                NewRows(1) = .NewRow
                NewRows(1).Item("Setting") = "ApplicationVersion"
                NewRows(1).Item("Value") = My.Application.Info.Version.ToString(4)
                .Rows.Add(NewRows(1))

                ' Accepting marks both seeded rows Unchanged, so later change tracking only
                ' reports edits the user makes.
                .AcceptChanges()
            End With

            '-------------------------------- BrokenParts --------------------------------
            .Tables.Add("BrokenParts")
            ' BrokenParts carries the same part fields as Parts, plus DateBroken, EndingMileage
            ' and Lifetime, which freeze the part's record at the point it broke.
            With .Tables("BrokenParts")
                .Columns.Add("ID", GetType(Integer))
                .Columns("ID").AutoIncrement = True
                .Columns("ID").AutoIncrementSeed = 1
                ' Vehicle holds a Vehicles.ID value; the Vehicle_BrokenParts relation below
                ' enforces and cascades that link.
                .Columns.Add("Vehicle", GetType(Integer))
                .Columns.Add("PartName", GetType(String))
                .Columns.Add("PartType", GetType(String))
                .Columns.Add("Description", GetType(String))
                .Columns.Add("Manufacturer", GetType(String))
                .Columns.Add("PartNumber", GetType(String))
                .Columns.Add("Vendor", GetType(String))
                ' Price and Value are Single; GetPartItem and GetBrokenPartItem format them with
                ' FormatCurrency to two decimals.
                .Columns.Add("Price", GetType(Single))
                .Columns.Add("Value", GetType(Single))
                .Columns.Add("Condition", GetType(String))
                .Columns.Add("HasWarranty", GetType(Boolean))
                .Columns.Add("Warranty", GetType(String))
                ' Date columns accept DBNull until filled. GetBrokenPartItem passes DateInstalled
                ' and DateBroken straight into PartAge, so those two are expected to hold values.
                .Columns.Add("DatePurchased", GetType(Date))
                .Columns.Add("DateInstalled", GetType(Date))
                .Columns.Add("DateBroken", GetType(Date))
                .Columns.Add("Age", GetType(Integer))
                .Columns.Add("StartingMileage", GetType(Integer))
                .Columns.Add("EndingMileage", GetType(Integer))
                .Columns.Add("HasDuration", GetType(Boolean))
                .Columns.Add("Duration", GetType(Integer))
                .Columns.Add("Lifetime", GetType(Integer))
                .Columns.Add("Notes", GetType(String))
                .Columns.Add("Other", GetType(String))
                .Columns.Add("Created", GetType(Date))
                .Columns.Add("Modified", GetType(Date))
                .Columns.Add("Warning", GetType(Integer))
                .PrimaryKey = New DataColumn() {.Columns("ID")}
                .AcceptChanges()
            End With

            '-------------------------------- Manufacturers --------------------------------
            .Tables.Add("Manufacturers")
            With .Tables("Manufacturers")
                ' Manufacturers, PartCategories and Vendors are standalone lookup lists with no
                ' relation to Vehicles, so deleting a vehicle leaves them intact.
                .Columns.Add("ID", GetType(Integer))
                .Columns("ID").AutoIncrement = True
                .Columns("ID").AutoIncrementSeed = 1
                .Columns.Add("Manufacturer", GetType(String))
                .PrimaryKey = New DataColumn() {.Columns("ID")}
                .AcceptChanges()
            End With

            '-------------------------------- Oil --------------------------------
            .Tables.Add("Oil")
            ' Oil has one row per vehicle oil fill: the oil type, the mileage at installation and
            ' its rated lifetime.
            With .Tables("Oil")
                .Columns.Add("ID", GetType(Integer))
                .Columns("ID").AutoIncrement = True
                .Columns("ID").AutoIncrementSeed = 1
                .Columns.Add("Vehicle", GetType(Integer))
                .Columns.Add("Type", GetType(String))
                .Columns.Add("StartingMileage", GetType(Integer))
                .Columns.Add("Lifetime", GetType(Integer))
                .Columns.Add("DateInstalled", GetType(Date))
                .PrimaryKey = New DataColumn() {.Columns("ID")}
                .AcceptChanges()
            End With

            '-------------------------------- OilChanges --------------------------------
            .Tables.Add("OilChanges")
            ' OilChanges stores completed changes; unlike the part tables, its Age column is a
            ' String rather than an Integer.
            With .Tables("OilChanges")
                .Columns.Add("ID", GetType(Integer))
                .Columns("ID").AutoIncrement = True
                .Columns("ID").AutoIncrementSeed = 1
                .Columns.Add("Vehicle", GetType(Integer))
                .Columns.Add("DateInstalled", GetType(Date))
                .Columns.Add("DateChanged", GetType(Date))
                .Columns.Add("Age", GetType(String))
                .Columns.Add("Lifetime", GetType(Integer))
                .Columns.Add("StartingMileage", GetType(Integer))
                .Columns.Add("EndingMileage", GetType(Integer))
                .Columns.Add("MilesOnOil", GetType(Integer))
                .Columns.Add("MilesRemaining", GetType(Integer))
                .Columns.Add("Type", GetType(String))
                .PrimaryKey = New DataColumn() {.Columns("ID")}
                .AcceptChanges()
            End With

            '-------------------------------- PartCategories --------------------------------
            .Tables.Add("PartCategories")
            With .Tables("PartCategories")
                .Columns.Add("ID", GetType(Integer))
                .Columns("ID").AutoIncrement = True
                .Columns("ID").AutoIncrementSeed = 1
                .Columns.Add("Category", GetType(String))
                .PrimaryKey = New DataColumn() {.Columns("ID")}
                .AcceptChanges()
            End With

            '-------------------------------- Settings --------------------------------
            .Tables.Add("Settings")
            ' Settings reuses Header's Setting/Value layout for preferences that change while the
            ' file is in use.
            With .Tables("Settings")
                .Columns.Add("ID", GetType(Integer))
                .Columns("ID").AutoIncrement = True
                .Columns("ID").AutoIncrementSeed = 1
                .Columns.Add("Setting", GetType(String))
                .Columns.Add("Value", GetType(String))
                .PrimaryKey = New DataColumn() {.Columns("ID")}
                .AcceptChanges()

                Dim NewRows(1) As DataRow

                NewRows(0) = .NewRow
                NewRows(0).Item("Setting") = "Last Vehicle"
                ' Value is a String column, so -1 is stored as the text "-1".
                NewRows(0).Item("Value") = -1
                .Rows.Add(NewRows(0))

                NewRows(1) = .NewRow
                NewRows(1).Item("Setting") = "Version"
                ' Duplicates the version in Header, but this copy lives in Settings.
                NewRows(1).Item("Value") = My.Application.Info.Version.ToString(4)
                .Rows.Add(NewRows(1))

                .AcceptChanges()
            End With

            '-------------------------------- Parts --------------------------------
            .Tables.Add("Parts")
            ' Parts holds installed parts. MilesOnPart is stored, but GetPartItem works out
            ' mileage live from xCV.CurrentMileage minus StartingMileage.
            With .Tables("Parts")
                .Columns.Add("ID", GetType(Integer))
                .Columns("ID").AutoIncrement = True
                .Columns("ID").AutoIncrementSeed = 1
                .Columns.Add("Vehicle", GetType(Integer))
                .Columns.Add("PartName", GetType(String))
                .Columns.Add("PartType", GetType(String))
                .Columns.Add("DateInstalled", GetType(Date))
                .Columns.Add("Description", GetType(String))
                .Columns.Add("Manufacturer", GetType(String))
                .Columns.Add("PartNumber", GetType(String))
                .Columns.Add("Vendor", GetType(String))
                .Columns.Add("Price", GetType(Single))
                .Columns.Add("Value", GetType(Single))
                .Columns.Add("Condition", GetType(String))
                .Columns.Add("HasWarranty", GetType(Boolean))
                .Columns.Add("Warranty", GetType(String))
                .Columns.Add("DatePurchased", GetType(Date))
                .Columns.Add("Age", GetType(Integer))
                .Columns.Add("StartingMileage", GetType(Integer))
                .Columns.Add("MilesOnPart", GetType(Integer))
                .Columns.Add("HasDuration", GetType(Boolean))
                .Columns.Add("Duration", GetType(Integer))
                .Columns.Add("Warning", GetType(Integer))
                .Columns.Add("Notes", GetType(String))
                .Columns.Add("Other", GetType(String))
                .Columns.Add("Created", GetType(Date))
                .Columns.Add("Modified", GetType(Date))
                .PrimaryKey = New DataColumn() {.Columns("ID")}
                .AcceptChanges()
            End With

            '-------------------------------- Tasks --------------------------------
            .Tables.Add("Tasks")
            ' Tasks is a per-vehicle to-do list. Completed and Priority are Booleans, and
            ' DateCompleted sits next to the planned Date.
            With .Tables("Tasks")
                .Columns.Add("ID", GetType(Integer))
                .Columns("ID").AutoIncrement = True
                .Columns("ID").AutoIncrementSeed = 1
                .Columns.Add("Vehicle", GetType(Integer))
                .Columns.Add("Task", GetType(String))
                .Columns.Add("Date", GetType(Date))
                .Columns.Add("Completed", GetType(Boolean))
                .Columns.Add("DateCompleted", GetType(Date))
                .Columns.Add("Priority", GetType(Boolean))
                .PrimaryKey = New DataColumn() {.Columns("ID")}
                .AcceptChanges()
            End With

            '-------------------------------- VehicleList --------------------------------
            .Tables.Add("VehicleList")
            ' VehicleList shares its ID with Vehicles through the Vehicle_List relation rather
            ' than having its own Vehicle column.
            With .Tables("VehicleList")
                .Columns.Add("ID", GetType(Integer))
                .Columns("ID").AutoIncrement = True
                .Columns("ID").AutoIncrementSeed = 1
                .Columns.Add("Name", GetType(String))
                .PrimaryKey = New DataColumn() {.Columns("ID")}
                .AcceptChanges()
            End With

            '-------------------------------- Vehicles --------------------------------
            .Tables.Add("Vehicles")
            ' Vehicles is the parent table: its ID is the parent key for every relation added
            ' below.
            With .Tables("Vehicles")
                .Columns.Add("ID", GetType(Integer))
                .Columns("ID").AutoIncrement = True
                .Columns("ID").AutoIncrementSeed = 1
                .Columns.Add("Year", GetType(Integer))
                .Columns.Add("Make", GetType(String))
                .Columns.Add("Model", GetType(String))
                .Columns.Add("Engine", GetType(String))
                .Columns.Add("Transmission", GetType(String))
                .Columns.Add("VIN", GetType(String))
                .Columns.Add("DateAdded", GetType(Date))
                .Columns.Add("DatePurchased", GetType(Date))
                .Columns.Add("Price", GetType(Single))
                .Columns.Add("StartingMileage", GetType(Integer))
                ' CurrentMileage is the odometer figure that live mileage and remaining-miles
                ' values for installed parts are measured against.
                .Columns.Add("CurrentMileage", GetType(Integer))
                .Columns.Add("Notes", GetType(String))
                .PrimaryKey = New DataColumn() {.Columns("ID")}
                .AcceptChanges()
            End With

            '-------------------------------- Vendors --------------------------------
            .Tables.Add("Vendors")
            ' Vendors is a lookup list like Manufacturers, with extra Location and Contact text.
            With .Tables("Vendors")
                .Columns.Add("ID", GetType(Integer))
                .Columns("ID").AutoIncrement = True
                .Columns("ID").AutoIncrementSeed = 1
                .Columns.Add("Vendor", GetType(String))
                .Columns.Add("Location", GetType(String))
                .Columns.Add("Contact", GetType(String))
                .PrimaryKey = New DataColumn() {.Columns("ID")}
                .AcceptChanges()
            End With

            ' Accepts the whole set once every table exists, before the relations are added.
            .AcceptChanges()

            ' -- Relations -- //
            With NewDataSet
                ' Each relation adds a foreign key constraint, so a child row's Vehicle must match
                ' an existing Vehicles.ID while constraints are enforced.
                .Relations.Add("Vehicle_Parts", New DataColumn() {.Tables("Vehicles").Columns("ID")}, New DataColumn() {.Tables("Parts").Columns("Vehicle")})
                .Relations.Add("Vehicle_BrokenParts", New DataColumn() {.Tables("Vehicles").Columns("ID")}, New DataColumn() {.Tables("BrokenParts").Columns("Vehicle")})
                .Relations.Add("Vehicle_Tasks", New DataColumn() {.Tables("Vehicles").Columns("ID")}, New DataColumn() {.Tables("Tasks").Columns("Vehicle")})
                ' Here the child column is VehicleList.ID itself, so each VehicleList row must
                ' carry the same ID as an existing vehicle.
                .Relations.Add("Vehicle_List", New DataColumn() {.Tables("Vehicles").Columns("ID")}, New DataColumn() {.Tables("VehicleList").Columns("ID")})
                .Relations.Add("Vehicle_Oil", New DataColumn() {.Tables("Vehicles").Columns("ID")}, New DataColumn() {.Tables("Oil").Columns("Vehicle")})
                .Relations.Add("Vehicle_OilChanges", New DataColumn() {.Tables("Vehicles").Columns("ID")}, New DataColumn() {.Tables("OilChanges").Columns("Vehicle")})
                ' With Cascade, deleting a Vehicles row also deletes its parts, broken parts,
                ' tasks, list entry, oil rows and oil changes, which is what Ask_DeleteVehicle
                ' warns about.
                .Relations("Vehicle_Parts").ChildKeyConstraint.DeleteRule = Rule.Cascade
                .Relations("Vehicle_BrokenParts").ChildKeyConstraint.DeleteRule = Rule.Cascade
                .Relations("Vehicle_Tasks").ChildKeyConstraint.DeleteRule = Rule.Cascade
                .Relations("Vehicle_List").ChildKeyConstraint.DeleteRule = Rule.Cascade
                .Relations("Vehicle_Oil").ChildKeyConstraint.DeleteRule = Rule.Cascade
                .Relations("Vehicle_OilChanges").ChildKeyConstraint.DeleteRule = Rule.Cascade
            End With
            .AcceptChanges()

            Try
                If Filename <> "" Then
                    ' WriteSchema embeds the table definitions, keys and relations in the XML, so
                    ' reading it back with ReadSchema restores typed columns instead of strings.
                    .WriteXml(Filename, System.Data.XmlWriteMode.WriteSchema)
                End If
            Catch ex As Exception
                ' The error is logged and shown, but not rethrown, and the in-memory DataSet is
                ' still returned unsaved.
                My.Application.Log.WriteException(ex)
                Dim Message As String = "An error occured while creating new file"
                MsgBox(Message & vbCrLf & "Description:" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Create File")
            End Try
        End With
        ' With an empty Filename nothing is written, and the caller gets a fresh in-memory
        ' DataSet.
        Return NewDataSet
    End Function
    ''' <summary>
    ''' Loads the file into a throwaway DataSet and returns True only if it reads, carries this
    ''' application's title, and contains all twelve expected tables. Every failure, including a
    ''' missing file or malformed XML, ends in the Catch and returns False.
    ''' </summary>
    Function VerifyDatabase(ByVal Filename As String) As Boolean
        Try
            Dim TestSet As New DataSet
            ' ReadSchema uses the embedded schema written by CreateDatabase, so typed columns and
            ' relations are rebuilt as they were saved.
            TestSet.ReadXml(Filename, System.Data.XmlReadMode.ReadSchema)
            TestSet.AcceptChanges()

            ' Compares the first Header row's Value, the "Application" row in a file made by
            ' CreateDatabase, with the running application's title. An empty Header table makes
            ' Rows(0) throw, which lands in the Catch.
            If TestSet.Tables("Header").Rows(0).Item("Value") <> My.Application.Info.Title Then Return False

            ' Looking up a missing table name returns Nothing, so reading its TableName throws and
            ' the Catch returns False; the assigned value itself is never used.
            Dim TestTable As String
            TestTable = TestSet.Tables("Header").TableName
            TestTable = TestSet.Tables("Vehicles").TableName
            TestTable = TestSet.Tables("Parts").TableName
            TestTable = TestSet.Tables("VehicleList").TableName
            TestTable = TestSet.Tables("Tasks").TableName
            TestTable = TestSet.Tables("Settings").TableName
            TestTable = TestSet.Tables("Vendors").TableName
            TestTable = TestSet.Tables("Manufacturers").TableName
            TestTable = TestSet.Tables("PartCategories").TableName
            TestTable = TestSet.Tables("Oil").TableName
            TestTable = TestSet.Tables("OilChanges").TableName
            TestTable = TestSet.Tables("BrokenParts").TableName

            ' Clear and Dispose run only on the success path; after a failure, the test DataSet is
            ' simply left for garbage collection.
            TestSet.Clear()
            TestSet.Dispose()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Function VerifyDatabaseVersion(ByVal Filename As String) As Boolean
        Try
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Turns an empty string into the text "None" for display. Since VB treats Nothing as equal to
    ''' "", a Nothing argument also returns "None".
    ''' </summary>
    Function Verify(ByVal strText As String) As String
        Dim rValue As String = strText
        If rValue = "" Then rValue = "None"
        Return rValue
    End Function
#End Region

    ''' <summary>
    ''' Centers Main on the primary screen's working area, which leaves out the taskbar.
    ''' </summary>
    Sub CenterScreen()
        With Main
            ' For example, a 1920-pixel-wide working area and an 800-pixel form give (1920 - 800)
            ' * 0.5 = 560 for Left; the Double result is converted to the Integer position.
            .Left = (My.Computer.Screen.WorkingArea.Width - .Width) * 0.5
            .Top = (My.Computer.Screen.WorkingArea.Height - .Height) * 0.5
        End With
    End Sub
    ''' <summary>
    ''' Same centering arithmetic as CenterScreen, for any form passed in. It returns True when both
    ''' positions are set and False if setting them raises an error.
    ''' </summary>
    Function CenterScreen2(ByRef FormToCenter As Form) As Boolean
        ' Any error on the next lines jumps to Error_Handler instead of propagating to the caller.
        On Error GoTo Error_Handler
        With FormToCenter
            .Left = (My.Computer.Screen.WorkingArea.Width - .Width) * 0.5
            .Top = (My.Computer.Screen.WorkingArea.Height - .Height) * 0.5
        End With
        ' Returning here keeps the success path from falling through into Error_Handler and
        ' returning False.
        Return True
Error_Handler:
        Return False
    End Function

    ''' <summary>
    ''' Turns the span from DateInstalled to DateEnd into text such as "1 year, 1 month, 4 days". It
    ''' uses a fixed 365-day year and an average 365/12-day month, not calendar months. Leading zero
    ''' units are dropped, so a span under a year omits years, and one under a month shows days
    ''' only.
    ''' </summary>
    Function PartAge(ByVal DateInstalled As Date, Optional ByVal DateEnd As Date = Nothing) As String
        ' An omitted DateEnd arrives as Nothing, which for Date is the minimum value. Passing that
        ' value explicitly also means "until today".
        If DateEnd = Nothing Then DateEnd = Date.Today
        ' DateDiff with DateInterval.Day counts whole calendar-day boundaries crossed, so the same
        ' date gives 0 and yields "0 days".
        Dim AgeFrom As Single = DateDiff(DateInterval.Day, DateInstalled, DateEnd)
        Const BasisY As Single = 365
        Const BasisM As Single = 12
        ' BasisD is the average month length, 365 / 12 ≈ 30.4167 days, used to remove the counted
        ' months from the remaining days.
        Const BasisD As Double = 365 / 12
        ' Example for 400 days: Years = Int(400 / 365) = Int(1.0959) = 1.
        Dim Years As Single = Int(AgeFrom / BasisY)
        ' Months comes from the fractional year: (400 / 365) * 12 - 12 = 13.1507 - 12 = 1.1507,
        ' and Int gives 1.
        Dim Months As Single = Int((((AgeFrom / BasisY) * BasisM)) - Years * BasisM)
        ' Days = Int(400 - (365 + 30.4167)) = Int(4.583) = 4, so the result is "1 year, 1 month, 4
        ' days". For 45 days: Years 0, Months Int(1.479) = 1, Days Int(14.58) = 14, giving "1
        ' month, 14 days".
        Dim Days As Single = Int((AgeFrom) - (BasisY * Years + BasisD * Months))
        Dim Year, Month, Day, Part As String
        ' The singular form is used only for exactly 1, so 0 produces "0 years" or "0 days".
        If Years <> 1 Then
            Year = "years"
        Else
            Year = "year"
        End If
        If Months <> 1 Then
            Month = "months"
        Else
            Month = "month"
        End If
        If Days <> 1 Then
            Day = "days"
        Else
            Day = "day"
        End If
        ' Years beyond zero show all three units, even when months or days are zero, for example
        ' "2 years, 0 months, 3 days".
        If Years > 0 Then
            Part = CStr(Years) & " " & Year & ", " & CStr(Months) & " " & Month & ", " & CStr(Days) & " " & Day
        ElseIf Months > 0 Then
            Part = CStr(Months) & " " & Month & ", " & CStr(Days) & " " & Day
        Else
            Part = CStr(Days) & " " & Day
        End If
        Return Part
    End Function
    ''' <summary>
    ''' Converts a warranty label and purchase date into remaining-time text: "None" and "Lifetime"
    ''' map straight to text. Other labels get an expiry date that is copied into four forms'
    ''' txtExpireDate boxes, then compared with today to give "Expired" or a PartAge span.
    ''' </summary>
    Function WarrantyLeft(ByVal DatePurchased As Date, ByVal Warranty As String) As String
        Dim ExpiresAt As Date
        ' Matching is exact and case-sensitive under the default text comparison, so the label
        ' must equal one of these strings, such as "6 Months", character for character.
        Select Case Warranty
            Case "None"
                ' The early returns for "None" and "Lifetime" skip the expiry-date text boxes, so
                ' those boxes keep whatever an earlier call put there.
                Return "None"
            Case "Lifetime"
                Return "Forever"
            Case "30 Days"
                ' Day-based warranties add plain days, for example 30 days after 15 Jan gives 14
                ' Feb.
                ExpiresAt = DateAdd(DateInterval.Day, 30, DatePurchased)
            Case "60 Days"
                ExpiresAt = DateAdd(DateInterval.Day, 60, DatePurchased)
            Case "90 Days"
                ExpiresAt = DateAdd(DateInterval.Day, 90, DatePurchased)
            Case "6 Months"
                ' Month and year additions clamp to the end of a shorter month, for example 31 Aug
                ' plus 6 months gives the last day of February.
                ExpiresAt = DateAdd(DateInterval.Month, 6, DatePurchased)
            Case "9 Months"
                ExpiresAt = DateAdd(DateInterval.Month, 9, DatePurchased)
            Case "18 Months"
                ExpiresAt = DateAdd(DateInterval.Month, 18, DatePurchased)
            Case "1 Year"
                ExpiresAt = DateAdd(DateInterval.Year, 1, DatePurchased)
            Case "2 Years"
                ExpiresAt = DateAdd(DateInterval.Year, 2, DatePurchased)
            Case "3 Years"
                ExpiresAt = DateAdd(DateInterval.Year, 3, DatePurchased)
            Case "4 Years"
                ExpiresAt = DateAdd(DateInterval.Year, 4, DatePurchased)
            Case "5 Years"
                ExpiresAt = DateAdd(DateInterval.Year, 5, DatePurchased)
        End Select
        ' A label matching none of the cases leaves ExpiresAt at the Date minimum, which reaches
        ' these boxes and then returns "Expired" below. The four forms are touched here, so they
        ' get created if they don't exist yet.
        frmNewPart.txtExpireDate.Text = ExpiresAt
        frmMarkBroken.txtExpireDate.Text = ExpiresAt
        frmNewBrokenPart.txtExpireDate.Text = ExpiresAt
        frmMarkOK.txtExpireDate.Text = ExpiresAt
        ' An expiry date equal to today already counts as "Expired".
        If ExpiresAt <= Date.Today Then
            Return "Expired"
        Else
            ' The remaining time is measured from today to expiry. For example, an expiry 45 days
            ' from now gives "1 month, 14 days".
            Return PartAge(Date.Today, ExpiresAt)
        End If
    End Function
    ''' <summary>
    ''' Asks before removing a single part. DefaultButton2 makes No the default, so pressing Enter
    ''' declines; only Yes returns True.
    ''' </summary>
    Function Ask_DeletePart() As Boolean
        Dim Response As MsgBoxResult = MsgBox("Are you sure you want to remove this part ?", _
                             MsgBoxStyle.Information + _
                             MsgBoxStyle.YesNo + _
                             MsgBoxStyle.DefaultButton2, "Remove Part")
        If Response = MsgBoxResult.Yes Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Asks before removing several selected parts; any answer other than Yes returns False.
    ''' </summary>
    Function Ask_DeleteParts() As Boolean
        Dim Response As MsgBoxResult = MsgBox("Are you sure you want to remove all selected parts ?", _
                             MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Remove Part")
        If Response = MsgBoxResult.Yes Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Asks before deleting a broken part, using the text of the first selected item in
    ''' frmPartsBroken's list as the dialog title. At least one item must be selected, or the
    ''' SelectedItems(0) lookup fails before the dialog appears.
    ''' </summary>
    Function Ask_DeleteBrokenPart() As Boolean
        Dim Response As MsgBoxResult = MsgBox("Are you sure you want to permanently delete this broken part ?", _
                             MsgBoxStyle.Question Or MsgBoxStyle.YesNo, frmPartsBroken.lstPartList.SelectedItems(0).Text)
        If Response = MsgBoxResult.Yes Then
            Return True
        Else
            Return False
        End If
    End Function
    Function Ask_DeleteBrokenParts() As Boolean
        Dim Response As MsgBoxResult = MsgBox("Are you sure you want to permanently delete all selected parts ?", _
                             MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Confirm Delete")
        If Response = MsgBoxResult.Yes Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Confirms moving a part to the Broken Parts records. True only on Yes; the move itself is
    ''' done by the caller.
    ''' </summary>
    Function Ask_BrokenPart() As Boolean
        Dim Response As MsgBoxResult = MsgBox("This will mark the part as broken, and stop counting mileage on it." & vbCrLf & _
                                "It will be moved to the Broken Parts section for records." & vbCrLf & _
                                "Are you sure you want to do this?", _
                             MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Confirm Broken Part")
        If Response = MsgBoxResult.Yes Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Confirms restoring a broken part; the message promises a full reversal, which the calling
    ''' code has to carry out.
    ''' </summary>
    Function Ask_RestorePart() As Boolean
        Dim Response As MsgBoxResult = MsgBox("This will restore the broken part to its original condition." & vbCrLf & _
                                "This is an exact reversal as if it had not broken at all." & vbCrLf & _
                                "Are you sure you want to do this?", _
                             MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Confirm Restore")
        If Response = MsgBoxResult.Yes Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Confirms installing a replacement, with the broken part kept for records.
    ''' </summary>
    Function Ask_ReplacePart() As Boolean
        Dim Response As MsgBoxResult = MsgBox("This will install a new replacement part." & vbCrLf & _
                                "The broken part will remain for records." & vbCrLf & _
                                "Are you sure you want to do this?", _
                             MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Confirm Replacement Part")
        If Response = MsgBoxResult.Yes Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Confirms deleting the vehicle named by xCV.Name. The message warns that its items go too,
    ''' which matches the cascade delete rules set up in CreateDatabase.
    ''' </summary>
    Function Ask_DeleteVehicle() As Boolean
        Dim Response As MsgBoxResult = MsgBox("This will remove all associated items." & vbCrLf & _
                                              "Are you sure you want to remove '" & xCV.Name & "' ?", _
                                               MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Remove Vehicle")
        If Response = MsgBoxResult.Yes Then
            Return True
        ElseIf Response = MsgBoxResult.No Then
            Return False
        End If
    End Function
    ''' <summary>
    ''' Confirms clearing all oil history; Yes returns True and No returns False.
    ''' </summary>
    Function Ask_ClearOil() As Boolean
        Dim Response As MsgBoxResult = MsgBox("This will permanently remove all oil history." & vbCrLf & _
                                              "Are you sure you want to do this ?", _
                                               MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Clear Oil History")
        If Response = MsgBoxResult.Yes Then
            Return True
        ElseIf Response = MsgBoxResult.No Then
            Return False
        End If
    End Function
    ''' <summary>
    ''' Asks whether to convert an older database file, noting the conversion can't be undone; Yes
    ''' returns True.
    ''' </summary>
    Function Ask_ConvertDatabase() As Boolean
        Dim Response As MsgBoxResult = MsgBox("This is an old and incompatible database." & vbCrLf & _
                                              "Auto Monitor can convert this database to be compatible." & vbCrLf & _
                                              "Would you like to do this now? (This action cannot be reversed)", _
                                               MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Convert Database")
        If Response = MsgBoxResult.Yes Then
            Return True
        Else
            Return False
        End If
    End Function


#Region "Names"
    ''' <summary>
    ''' Maps a position in the installed-parts column chooser to its label. These labels are the
    ''' keys GetPartItem and Get_DefaultColumnSize switch on.
    ''' </summary>
    Function NamePartListColumn(ByVal Index As Integer) As String
        ' Any index outside 0–19 returns "None", which matches no key in GetPartItem, so that
        ' column gets an empty value.
        Dim NameText As String = "None"
        Select Case Index
            Case 0 '// Part Name
                NameText = "Part Name"
            Case 1 '// Description
                NameText = "Description"
            Case 2 '// Category
                NameText = "Category"
            Case 3 '// Manufacturer
                NameText = "Manufacturer"
            Case 4 '// Vendor
                NameText = "Vendor"
            Case 5 '// Part Number
                NameText = "Part Number"
            Case 6 '// Price
                NameText = "Price"
            Case 7 '// Value
                NameText = "Value"
            Case 8 '// Condition
                NameText = "Condition"
            Case 9 '// Date Installed
                NameText = "Date Installed"
            Case 10 '// Age
                NameText = "Age"
            Case 11 '// Starting Mileage
                NameText = "Starting Mileage"
            Case 12 '// Mileage
                NameText = "Mileage"
            Case 13 '// Has Duration
                NameText = "Has Duration"
            Case 14 '// Duration
                NameText = "Duration"
            Case 15 '// Miles left
                NameText = "Miles Remaining"
            Case 16 '// Has Warranty
                NameText = "Has Warranty"
            Case 17 '// Date Purchased
                NameText = "Date Purchased"
            Case 18 '// Warranty
                NameText = "Warranty"
            Case 19 '// Warranty Remaining
                NameText = "Warranty Remaining"
        End Select
        Return NameText
    End Function
    ''' <summary>
    ''' Gives the five labels for the default installed-parts columns, in display order; indexes
    ''' outside 0–4 return "None".
    ''' </summary>
    Function Name_DefaultPartListColumns(ByVal Index As Integer) As String
        Dim NameText As String = "None"
        Select Case Index
            Case 0 '// Part Name
                NameText = "Part Name"
            Case 1 '// Age
                NameText = "Age"
            Case 2 '// Mileage
                NameText = "Mileage"
            Case 3 '// Price
                NameText = "Price"
            Case 4 '// Value
                NameText = "Value"
        End Select
        Return NameText
    End Function
    ''' <summary>
    ''' Labels for the first default block of part details; index 3 is a blank spacer slot.
    ''' </summary>
    Function Name_DefaultPartInfo1(ByVal Index As Integer) As String
        Dim NameText As String = "None"
        Select Case Index
            Case 0 '// Part Name
                NameText = "Part Name"
            Case 1 '// Description
                NameText = "Description"
            Case 2 '// Condition
                NameText = "Condition"
            Case 3 '// <<space>>
                ' "<< Space >>" is the spacer label; GetPartItem and GetBrokenPartItem return ""
                ' for it, so it shows as an empty line.
                NameText = "<< Space >>"
            Case 4 '// Price
                NameText = "Price"
            Case 5 '// Value
                NameText = "Value"
        End Select
        Return NameText
    End Function
    ''' <summary>
    ''' Labels for the second default block of part details, again with a spacer at index 2.
    ''' </summary>
    Function Name_DefaultPartInfo2(ByVal Index As Integer) As String
        Dim NameText As String = "None"
        Select Case Index
            Case 0 '// Warranty
                NameText = "Warranty"
            Case 1 '// Warranty Remaining
                NameText = "Warranty Remaining"
            Case 2 '// <<space>>
                NameText = "<< Space >>"
            Case 3 '// Duration
                NameText = "Duration"
            Case 4 '// Miles Remaining
                NameText = "Miles Remaining"
        End Select
        Return NameText
    End Function

    ''' <summary>
    ''' Broken-part counterpart of NamePartListColumn, with "Date Broken", "Lifetime" and "Ending
    ''' Mileage" added, for indexes 0–21.
    ''' </summary>
    Function NameBrokenPartListColumn(ByVal Index As Integer) As String
        Dim NameText As String = "None"
        Select Case Index
            Case 0 '// Part Name
                NameText = "Part Name"
            Case 1 '// Description
                NameText = "Description"
            Case 2 '// Category
                NameText = "Category"
            Case 3 '// Manufacturer
                NameText = "Manufacturer"
            Case 4 '// Vendor
                NameText = "Vendor"
            Case 5 '// Part Number
                NameText = "Part Number"
            Case 6 '// Price
                NameText = "Price"
            Case 7 '// Value
                NameText = "Value"
            Case 8 '// Condition
                NameText = "Condition"
            Case 9 '// Date Installed
                NameText = "Date Installed"
            Case 10 '// Date Broken
                NameText = "Date Broken"
            Case 11 '// Lifetime
                NameText = "Lifetime"
            Case 12 '// Starting Mileage
                NameText = "Starting Mileage"
            Case 13 '// Ending Mileage
                NameText = "Ending Mileage"
            Case 14 '// Mileage
                NameText = "Mileage"
            Case 15 '// Has Duration
                NameText = "Has Duration"
            Case 16 '// Duration
                NameText = "Duration"
            Case 17 '// Miles left
                NameText = "Miles Remaining"
            Case 18 '// Has Warranty
                NameText = "Has Warranty"
            Case 19 '// Date Purchased
                NameText = "Date Purchased"
            Case 20 '// Warranty
                NameText = "Warranty"
            Case 21 '// Warranty Remaining
                NameText = "Warranty Remaining"
        End Select
        Return NameText
    End Function
    ''' <summary>
    ''' Default broken-parts list columns in display order; indexes outside 0–6 return "None".
    ''' </summary>
    Function Name_DefaultBrokenPartListColumns(ByVal Index As Integer) As String
        Dim NameText As String = "None"
        Select Case Index
            Case 0 '// Part Name
                NameText = "Part Name"
            Case 1 '// Date Installed
                NameText = "Date Installed"
            Case 2 '// Date Broken
                NameText = "Date Broken"
            Case 3 '// Lifetime
                NameText = "Lifetime"
            Case 4 '// Mileage
                NameText = "Mileage"
            Case 5 '// Price
                NameText = "Price"
            Case 6 '// Value
                NameText = "Value"
        End Select
        Return NameText
    End Function
    ''' <summary>
    ''' First default detail block for broken parts. Vendor takes the slot that Condition holds in
    ''' the installed-part version.
    ''' </summary>
    Function Name_DefaultBrokenPartInfo1(ByVal Index As Integer) As String
        Dim NameText As String = "None"
        Select Case Index
            Case 0 '// Part Name
                NameText = "Part Name"
            Case 1 '// Description
                NameText = "Description"
            Case 2 '// Vendor
                NameText = "Vendor"
            Case 3 '// <<space>>
                NameText = "<< Space >>"
            Case 4 '// Price
                NameText = "Price"
            Case 5 '// Value
                NameText = "Value"
        End Select
        Return NameText
    End Function
    ''' <summary>
    ''' Second default detail block for broken parts, laid out the same as Name_DefaultPartInfo2.
    ''' </summary>
    Function Name_DefaultBrokenPartInfo2(ByVal Index As Integer) As String
        Dim NameText As String = "None"
        Select Case Index
            Case 0 '// Warranty
                NameText = "Warranty"
            Case 1 '// Warranty Remaining
                NameText = "Warranty Remaining"
            Case 2 '// <<space>>
                NameText = "<< Space >>"
            Case 3 '// Duration
                NameText = "Duration"
            Case 4 '// Miles Remaining
                NameText = "Miles Remaining"
        End Select
        Return NameText
    End Function
#End Region

    ''' <summary>
    ''' Gives the starting pixel width for an installed-parts list column, keyed by the label from
    ''' NamePartListColumn. Labels not listed, including "None" and "&lt;&lt; Space &gt;&gt;", get
    ''' 60.
    ''' </summary>
    Function Get_DefaultColumnSize(ByVal ColumnName As String) As Integer
        Dim Size As Integer = 60
        Select Case ColumnName
            Case "Part Name" '// Part Name
                Size = 225
            Case "Description" '// Description
                Size = 200
            Case "Category" '// Category
                Size = 100
            Case "Manufacturer" '// Manufacturer
                Size = 100
            Case "Vendor" '// Vendor
                Size = 100
            Case "Part Number" '// Part Number
                Size = 60
            Case "Price" '// Price
                Size = 60
            Case "Value" '// Value
                Size = 60
            Case "Condition" '// Condition
                Size = 60
            Case "Date Installed" '// Date Installed
                Size = 80
            Case "Age" '// Age
                ' "Age" is wide because PartAge text can run to three units, such as "12 years, 11
                ' months, 30 days".
                Size = 160
            Case "Starting Mileage" '// Starting Mileage
                Size = 60
            Case "Mileage" '// Mileage
                Size = 60
            Case "Has Duration" '// Has Duration
                Size = 60
            Case "Duration" '// Duration
                Size = 60
            Case "Miles Remaining" '// Miles left
                Size = 60
            Case "Has Warranty" '// Has Warranty
                Size = 60
            Case "Date Purchased" '// Date Purchased
                Size = 80
            Case "Warranty" '// Warranty
                Size = 60
            Case "Warranty Remaining" '// Warranty Remaining
                Size = 120
        End Select
        Return Size
    End Function
    ''' <summary>
    ''' Same widths as Get_DefaultColumnSize, plus entries for the broken-part-only labels "Date
    ''' Broken", "Lifetime" and "Ending Mileage".
    ''' </summary>
    Function Get_DefaultBrokenColumnSize(ByVal ColumnName As String) As Integer
        Dim Size As Integer = 60
        Select Case ColumnName
            Case "Part Name" '// Part Name
                Size = 225
            Case "Description" '// Description
                Size = 200
            Case "Category" '// Category
                Size = 100
            Case "Manufacturer" '// Manufacturer
                Size = 100
            Case "Vendor" '// Vendor
                Size = 100
            Case "Part Number" '// Part Number
                Size = 60
            Case "Price" '// Price
                Size = 60
            Case "Value" '// Value
                Size = 60
            Case "Condition" '// Condition
                Size = 60
            Case "Date Installed" '// Date Installed
                Size = 80
            Case "Date Broken" '// Date Broken
                Size = 80
            Case "Lifetime" '// Lifetime
                ' "Lifetime" gets the same 160 pixels as "Age", since both hold PartAge text.
                Size = 160
            Case "Age" '// Age
                Size = 160
            Case "Starting Mileage" '// Starting Mileage
                Size = 60
            Case "Ending Mileage" '// Ending Mileage
                Size = 60
            Case "Mileage" '// Mileage
                Size = 60
            Case "Has Duration" '// Has Duration
                Size = 60
            Case "Duration" '// Duration
                Size = 60
            Case "Miles Remaining" '// Miles left
                Size = 60
            Case "Has Warranty" '// Has Warranty
                Size = 60
            Case "Date Purchased" '// Date Purchased
                Size = 80
            Case "Warranty" '// Warranty
                Size = 60
            Case "Warranty Remaining" '// Warranty Remaining
                Size = 120
        End Select
        Return Size
    End Function

    ''' <summary>
    ''' Gives the display text for one column of one installed part. Mode 0 reads the given DataRow;
    ''' any other Mode ignores Row and reads the xCP object. A ColumnName with no matching case
    ''' falls through to the final return and yields "".
    ''' </summary>
    Function GetPartItem(ByRef Row As DataRow, ByVal ColumnName As String, Optional ByVal Mode As Integer = 0) As String
        Dim PartItem As String
        '// Mode 0 = Database, Mode 1 = CurrentPart
        If Mode = 0 Then
            ' Inside this branch, each case returns directly, and Row.Item values are converted
            ' from Object to String by implicit late-bound conversion.
            PartItem = ""
            With Main
                With .lstPartList.Items
                    Select Case ColumnName
                        Case "Part Name" '// Part Name
                            Return Row.Item("PartName")
                        Case "Description" '// Description
                            Return Row.Item("Description")
                        Case "Category" '// Category
                            ' The "Category" label reads the PartType column.
                            Return Row.Item("PartType")
                        Case "Manufacturer" '// Manufacturer
                            Return Row.Item("Manufacturer")
                        Case "Vendor" '// Vendor
                            Return Row.Item("Vendor")
                        Case "Part Number" '// Part Number
                            Return Row.Item("PartNumber")
                        Case "Price" '// Price
                            ' FormatCurrency uses the current culture's currency symbol and two
                            ' decimals, for example 12.5 becomes "$12.50" under en-US.
                            Return FormatCurrency(Row.Item("Price"), 2)
                        Case "Value" '// Value
                            Return FormatCurrency(Row.Item("Value"), 2)
                        Case "Condition" '// Condition
                            Return Row.Item("Condition")
                        Case "Date Installed" '// Date Installed
                            Return Row.Item("DateInstalled")
                        Case "Age" '// Age
                            ' Age is always measured up to today, because PartAge's DateEnd is
                            ' omitted.
                            Return PartAge(Row.Item("DateInstalled"))
                        Case "Starting Mileage" '// Starting Mileage
                            ' "###,##0" groups thousands and always shows at least one digit:
                            ' 51200 becomes "51,200" and 0 becomes "0".
                            Return Format(Row.Item("StartingMileage"), "###,##0")
                        Case "Mileage" '// Mileage
                            ' Mileage is worked out live, not stored: xCV.CurrentMileage minus the
                            ' part's StartingMileage, for example 51,200 - 50,000 gives "1,200".
                            Return Format(CSng(xCV.CurrentMileage - Row.Item("StartingMileage")), "###,##0")
                        Case "Has Duration" '// Has Duration
                            Return Row.Item("HasDuration")
                        Case "Duration" '// Duration
                            ' Parts without a duration show blank Duration and Miles Remaining
                            ' cells instead of numbers.
                            If Row.Item("HasDuration") = False Then Return ""
                            Return Format(Row.Item("Duration"), "###,##0")
                        Case "Miles Remaining" '// Miles left
                            If Row.Item("HasDuration") = False Then Return ""
                            ' Remaining miles = Duration - (CurrentMileage - StartingMileage).
                            ' With 3,000, 51,200 and 50,000 that is 3,000 - 1,200 = "1,800". Past
                            ' the duration the result is negative, for example "-500".
                            Return Format(CSng(Row.Item("Duration")) - (xCV.CurrentMileage - CSng(Row.Item("StartingMileage"))), "###,##0")
                        Case "Has Warranty" '// Has Warranty
                            Return Row.Item("HasWarranty")
                        Case "Date Purchased" '// Date Purchased
                            ' Date Purchased is shown only for parts marked as having a warranty.
                            If Row.Item("HasWarranty") = False Then Return ""
                            Return Row.Item("DatePurchased")
                        Case "Warranty" '// Warranty
                            ' A DBNull Warranty matches no Return here, so control leaves the
                            ' Select and the function returns the empty PartItem.
                            If IsDBNull(Row.Item("Warranty")) = False Then Return Row.Item("Warranty")
                        Case "Warranty Remaining" '// Warranty Remaining
                            If Row.Item("HasWarranty") = False Then Return ""
                            ' WarrantyLeft also writes the expiry date into the four forms' text
                            ' boxes each time a warranty cell is built.
                            Return WarrantyLeft(Row.Item("DatePurchased"), Row.Item("Warranty"))
                        Case "<< Space >>"
                            Return ""
                    End Select
                End With
            End With
        Else
            ' Mode other than 0 reads the xCP object's properties; Row is not used in this branch.
            PartItem = ""
            With Main
                With .lstPartList.Items
                    Select Case ColumnName
                        Case "Part Name" '// Part Name
                            Return xCP.Name
                        Case "Description" '// Description
                            Return xCP.Description
                        Case "Category" '// Category
                            Return xCP.Category
                        Case "Manufacturer" '// Manufacturer
                            Return xCP.Manufacturer
                        Case "Vendor" '// Vendor
                            Return xCP.Vendor
                        Case "Part Number" '// Part Number
                            Return xCP.PartNumber
                        Case "Price" '// Price
                            Return FormatCurrency(xCP.Price, 2)
                        Case "Value" '// Value
                            Return FormatCurrency(xCP.Value, 2)
                        Case "Condition" '// Condition
                            Return xCP.Condition
                        Case "Date Installed" '// Date Installed
                            Return xCP.DateInstalled
                        Case "Age" '// Age
                            ' Here Age comes ready-made from xCP.Age rather than from PartAge.
                            Return xCP.Age
                        Case "Starting Mileage" '// Starting Mileage
                            Return Format(xCP.StartingMileage, "###,##0")
                        Case "Mileage" '// Mileage
                            ' Unlike Mode 0, which subtracts from xCV.CurrentMileage, this reads
                            ' xCP.CurrentMileage as is.
                            Return Format(xCP.CurrentMileage, "###,##0")
                        Case "Has Duration" '// Has Duration
                            Return xCP.HasDuration
                        Case "Duration" '// Duration
                            If xCP.HasDuration = False Then Return ""
                            Return Format(xCP.Duration, "###,##0")
                        Case "Miles Remaining" '// Miles left
                            If xCP.HasDuration = False Then Return ""
                            ' Same remaining-miles formula as Mode 0, using xCP's Duration and
                            ' StartingMileage against xCV.CurrentMileage.
                            Return Format(xCP.Duration - (CSng(xCV.CurrentMileage) - CSng(xCP.StartingMileage)), "###,##0")
                        Case "Has Warranty" '// Has Warranty
                            Return xCP.HasWarranty
                        Case "Date Purchased" '// Date Purchased
                            If xCP.HasWarranty = False Then Return ""
                            Return xCP.DatePurchased
                        Case "Warranty" '// Warranty
                            Return xCP.Warranty
                        Case "Warranty Remaining" '// Warranty Remaining
                            If xCP.HasWarranty = False Then Return ""
                            ' Uses the stored xCP.WarrantyTimeRemaining instead of calling
                            ' WarrantyLeft, so no expiry text boxes are written on this path.
                            Return xCP.WarrantyTimeRemaining
                        Case "<< Space >>"
                            Return ""
                    End Select
                End With
            End With
        End If
        ' Reached only when no case returned, for example an unknown ColumnName or a DBNull
        ' Warranty in Mode 0; PartItem is "" here.
        Return PartItem
    End Function

    ''' <summary>
    ''' Broken-part counterpart of GetPartItem. Mode 0 reads the DataRow and any other Mode reads
    ''' xBP. Every time and mileage figure is frozen at the break, measured to DateBroken and
    ''' EndingMileage instead of today and the vehicle's current mileage.
    ''' </summary>
    Function GetBrokenPartItem(ByRef Row As DataRow, ByVal ColumnName As String, Optional ByVal Mode As Integer = 0) As String
        Dim PartItem As String = ""
        '// Mode 0 = Database, Mode 1 = CurrentPart
        If Mode = 0 Then
            ' Labels with no case here, including "None", fall through to the final return of "".
            Select Case ColumnName
                Case "Part Name" '// Part Name
                    Return Row.Item("PartName")
                Case "Description" '// Description
                    Return Row.Item("Description")
                Case "Category" '// Category
                    Return Row.Item("PartType")
                Case "Manufacturer" '// Manufacturer
                    Return Row.Item("Manufacturer")
                Case "Vendor" '// Vendor
                    Return Row.Item("Vendor")
                Case "Part Number" '// Part Number
                    Return Row.Item("PartNumber")
                Case "Price" '// Price
                    Return FormatCurrency(Row.Item("Price"), 2)
                Case "Value" '// Value
                    Return FormatCurrency(Row.Item("Value"), 2)
                Case "Condition" '// Condition
                    Return Row.Item("Condition")
                Case "Date Installed" '// Date Installed
                    Return Row.Item("DateInstalled")
                Case "Date Broken" '// Date Broken
                    ' DateBroken goes back as stored and is converted to String with the current
                    ' culture's date format.
                    Return Row.Item("DateBroken")
                Case "Age" '// Age
                    ' "Age" and "Lifetime" give the same text: the PartAge span from installation
                    ' to the break date.
                    Return PartAge(Row.Item("DateInstalled"), Row.Item("DateBroken"))
                Case "Lifetime" '// Lifetime
                    Return PartAge(Row.Item("DateInstalled"), Row.Item("DateBroken"))
                Case "Starting Mileage" '// Starting Mileage
                    Return Format(Row.Item("StartingMileage"), "###,##0")
                Case "Ending Mileage" '// Ending Mileage
                    Return Format(Row.Item("EndingMileage"), "###,##0")
                Case "Miles On Part" '// Miles On Part
                    ' Miles on the part are EndingMileage - StartingMileage, for example 58,000 -
                    ' 50,000 gives "8,000"; "Mileage" below returns the same figure.
                    Return Format(Row.Item("EndingMileage") - Row.Item("StartingMileage"), "###,##0")
                Case "Mileage" '// Mileage
                    Return Format(Row.Item("EndingMileage") - Row.Item("StartingMileage"), "###,##0")
                Case "Has Duration" '// Has Duration
                    Return Row.Item("HasDuration")
                Case "Duration" '// Duration
                    If Row.Item("HasDuration") = False Then Return ""
                    Return Format(Row.Item("Duration"), "###,##0")
                Case "Miles Remaining" '// Miles left
                    If Row.Item("HasDuration") = False Then Return ""
                    ' Remaining miles at the break: Duration minus the miles run, for example
                    ' 10,000 - 8,000 = "2,000", or a negative figure if the part outlived its
                    ' rating.
                    Return Format(CSng(Row.Item("Duration")) - (Row.Item("EndingMileage") - Row.Item("StartingMileage")), "###,##0")

                Case "Has Warranty" '// Has Warranty
                    Return Row.Item("HasWarranty")
                Case "Date Purchased" '// Date Purchased
                    If Row.Item("HasWarranty") = False Then Return ""
                    Return Row.Item("DatePurchased")
                Case "Warranty" '// Warranty
                    ' As in GetPartItem, a DBNull Warranty falls through to the final empty
                    ' return.
                    If IsDBNull(Row.Item("Warranty")) = False Then Return Row.Item("Warranty")
                Case "Warranty Remaining" '// Warranty Remaining
                    If Row.Item("HasWarranty") = False Then Return ""
                    ' The warranty remaining is still measured against today, not the break date,
                    ' and it updates the four forms' expiry text boxes.
                    Return WarrantyLeft(Row.Item("DatePurchased"), Row.Item("Warranty"))
                Case "<< Space >>"
                    Return ""
            End Select
        Else
            ' Any Mode other than 0 reads the xBP object; Row is ignored in this branch.
            PartItem = ""
            Select Case ColumnName
                Case "Part Name" '// Part Name
                    Return xBP.Name
                Case "Description" '// Description
                    Return xBP.Description
                Case "Category" '// Category
                    Return xBP.Category
                Case "Manufacturer" '// Manufacturer
                    Return xBP.Manufacturer
                Case "Vendor" '// Vendor
                    Return xBP.Vendor
                Case "Part Number" '// Part Number
                    Return xBP.PartNumber
                Case "Price" '// Price
                    Return FormatCurrency(xBP.Price, 2)
                Case "Value" '// Value
                    Return FormatCurrency(xBP.Value, 2)
                Case "Condition" '// Condition
                    Return xBP.Condition
                Case "Date Installed" '// Date Installed
                    Return xBP.DateInstalled
                Case "Date Broken" '// Date Broken
                    Return xBP.DateBroken
                Case "Age" '// Age
                    ' Both age labels use PartAge from xBP's install date to its break date.
                    Return PartAge(xBP.DateInstalled, xBP.DateBroken)
                Case "Lifetime" '// Lifetime
                    Return PartAge(xBP.DateInstalled, xBP.DateBroken)
                Case "Starting Mileage" '// Starting Mileage
                    Return Format(xBP.StartingMileage, "###,##0")
                Case "Ending Mileage" '// Ending Mileage
                    Return Format(xBP.EndingMileage, "###,##0")
                Case "Miles On Part" '// Miles On Part
                    Return Format(xBP.EndingMileage - xBP.StartingMileage, "###,##0")
                Case "Mileage" '// Mileage
                    Return Format(xBP.EndingMileage - xBP.StartingMileage, "###,##0")
                Case "Has Duration" '// Has Duration
                    Return xBP.HasDuration
                Case "Duration" '// Duration
                    If xBP.HasDuration = False Then Return ""
                    Return Format(xBP.Duration, "###,##0")
                Case "Miles Remaining" '// Miles left
                    If xBP.HasDuration = False Then Return ""
                    ' Same frozen remaining-miles formula as Mode 0, applied to xBP's values.
                    Return Format(xBP.Duration - (xBP.EndingMileage - xBP.StartingMileage), "###,##0")
                Case "Has Warranty" '// Has Warranty
                    Return xBP.HasWarranty
                Case "Date Purchased" '// Date Purchased
                    If xBP.HasWarranty = False Then Return ""
                    Return xBP.DatePurchased
                Case "Warranty" '// Warranty
                    Return xBP.Warranty
                Case "Warranty Remaining" '// Warranty Remaining
                    If xBP.HasWarranty = False Then Return ""
                    ' Unlike GetPartItem's Mode 1, which uses a stored value, this path calls
                    ' WarrantyLeft, so the expiry text boxes are written here too.
                    Return WarrantyLeft(xBP.DatePurchased, xBP.Warranty)
                Case "<< Space >>"
                    Return ""
            End Select
        End If
        ' Reached only when no case matched; returns "".
        Return PartItem
    End Function

End Module
