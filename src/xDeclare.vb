''' <summary>
''' Holds the program's shared state as module-level fields that any form or routine can read and
''' write directly. This state covers the vehicle, part and broken part records in use, the option
''' and activity flags, the registry keys, the DataSet and the menu items. The record structures are
''' value types, so xCV, xCP and xBP are the live copies, and a copy taken into a local variable
''' changes on its own. Their Clear methods reset fields in place: Nothing gives 0 for numbers and
''' False for Booleans, and text fields get empty strings. Every field starts at its type's default
''' until other code assigns it.
''' </summary>
Module xDeclare

    ''' <summary>
    ''' Calling xCV.ClearVehicle() resets this field in place because a module field is a variable
    ''' the method can change; clearing a Dim copy leaves xCV untouched.
    ''' </summary>
    Public xCV As Vehicle
    Public xCP As Part
    Public xBP As Part_Broken
    Public xCS As AutoMonitorSettings
    ''' <summary>
    ''' Both fields share one type, and its members are control references, so copying either value
    ''' still points at the same column collection and ListBoxes.
    ''' </summary>
    Public xPLV, xBLV As PartListViewSettings
    Public psPartListFilter As String
    Public psBrokenPartListFilter As String
    Public xActivity As CurrentActivity
    ''' <summary>
    ''' Flags below without an initializer still start False, the default for a module-level
    ''' Boolean, so the explicit False on some of them changes nothing.
    ''' </summary>
    Public pbStartupComplete As Boolean
    Public pbDeleteInProgress As Boolean = False
    Public pbCancelTask As Boolean = False
    Public pbCancelOpen As Boolean
    Public pbCancelSave As Boolean
    Public pbSaveAs As Boolean
    Public pbMainWindowMaximized As Boolean
    Public pbConvertDatabase As Boolean
    Public psQuickSearchList As String
    Public pbPartListManualSort As Boolean = False
    Public pbResetQuickSearch As Boolean
    Public pbResetPartMemory As Boolean

    ''' <summary>
    ''' Each RegistryKey starts as Nothing, so reading or writing through one before it is assigned
    ''' raises a NullReferenceException.
    ''' </summary>
    Public RegSettings As Microsoft.Win32.RegistryKey
    Public RegOptions As Microsoft.Win32.RegistryKey
    Public RegPLC As Microsoft.Win32.RegistryKey
    Public RegPLC_Sizes As Microsoft.Win32.RegistryKey
    Public RegPLC_All As Microsoft.Win32.RegistryKey
    Public RegPI1 As Microsoft.Win32.RegistryKey
    Public RegPI2 As Microsoft.Win32.RegistryKey
    Public RegBLC As Microsoft.Win32.RegistryKey
    Public RegBLC_Sizes As Microsoft.Win32.RegistryKey
    Public RegBLC_All As Microsoft.Win32.RegistryKey
    Public RegBI1 As Microsoft.Win32.RegistryKey
    Public RegBI2 As Microsoft.Win32.RegistryKey
    Public RegColumnSettings As Microsoft.Win32.RegistryKey
    ''' <summary>
    ''' DB starts as Nothing, so code using its tables needs it to have been created first.
    ''' </summary>
    Public DB As DataSet
    Public NewMenuItem As System.Windows.Forms.ToolStripItem
    Public mnuItemCollection As System.Windows.Forms.ToolStripItemCollection
    Public DBfile As String

    ''' <summary>
    ''' Assigning this structure copies every field, so edits made to a copy do not reach xCV.
    ''' </summary>
    Public Structure Vehicle
        Public ID As Long
        Public Year As String
        Public Make As String
        Public Model As String
        Public Name As String
        Public Engine As String
        Public Transmission As String
        Public VIN As String
        Public DatePurchased As Date
        Public Price As Single
        Public NumberOfParts As Single
        Public NumberOfBrokenParts As Single
        Public NumberOfTasks As Single
        Public EngineOil_Age As String
        Public EngineOil_DateInstalled As Date
        Public EngineOil_StartingMileage As Single
        Public EngineOil_Mileage As Single
        Public EngineOil_MilesLeft As Single
        Public EngineOil_LifeTime As Single
        Public EngineOil_Setup As Boolean
        Public StartingMileage As Long
        Public CurrentMileage As Long
        Public TimeOwned As String
        Public Notes As String

        ''' <summary>
        ''' Resets text to empty strings and numbers to zero, and leaves DatePurchased and
        ''' EngineOil_DateInstalled as they were. Example: after a clear, CurrentMileage is 0 and
        ''' Make is "" rather than Nothing.
        ''' </summary>
        Public Sub ClearVehicle()
            With Me
                .ID = Nothing
                .Year = ""
                .Make = ""
                .Model = ""
                .Engine = ""
                .Transmission = ""
                .VIN = ""
                .Price = Nothing
                .EngineOil_Age = ""
                .EngineOil_Mileage = Nothing
                .EngineOil_MilesLeft = Nothing
                .Name = ""
                .StartingMileage = Nothing
                .CurrentMileage = Nothing
                .TimeOwned = ""
                .Notes = ""
                .NumberOfParts = Nothing
                .NumberOfBrokenParts = Nothing
                .NumberOfTasks = Nothing
                .EngineOil_StartingMileage = Nothing
                ' Nothing assigned to a Boolean yields False.
                .EngineOil_Setup = Nothing
                .EngineOil_LifeTime = Nothing
            End With
        End Sub

    End Structure

    ''' <summary>
    ''' The same record shape as Part_Broken, except that it has CurrentMileage where the broken
    ''' part has DateBroken and EndingMileage.
    ''' </summary>
    Public Structure Part
        Public ID As Long
        Public Vehicle As Single
        Public Name As String
        Public Category As String
        Public DateInstalled As Date
        Public Description As String
        Public Manufacturer As String
        Public PartNumber As String
        Public Vendor As String
        Public Price As Single
        Public Value As Single
        Public Condition As String
        Public HasWarranty As Boolean
        Public Warranty As String
        Public DatePurchased As Date
        Public WarrantyTimeRemaining As String
        Public WarrantyExpiration As String
        Public HasDuration As Boolean
        Public Duration As Long
        Public MilesRemaining As Long
        Public StartingMileage As Long
        Public CurrentMileage As Long
        Public Age As String
        Public Warning As String
        Public Notes As String
        Public Other As String
        Public Created As String
        Public Modified As String

        ''' <summary>
        ''' Zeroes or empties only ID, Vehicle, the text fields, Price, the warranty text and the
        ''' mileages. DateInstalled, Value, HasWarranty, DatePurchased, WarrantyExpiration,
        ''' HasDuration, Duration, MilesRemaining, Warning, Other, Created and Modified keep their
        ''' values across a clear.
        ''' </summary>
        Public Sub ClearPart()
            With Me
                .ID = Nothing
                .Vehicle = Nothing
                .Name = ""
                .Category = ""
                .Description = ""
                .Manufacturer = ""
                .PartNumber = ""
                .Vendor = ""
                .Price = Nothing
                .Condition = ""
                .Warranty = ""
                .WarrantyTimeRemaining = ""
                .StartingMileage = Nothing
                .CurrentMileage = Nothing
                .Age = ""
                .Notes = ""
            End With
        End Sub

    End Structure

    Public Structure Part_Broken
        Public ID As Long
        Public Vehicle As Single
        Public Name As String
        Public Category As String
        Public DateInstalled As Date
        Public DateBroken As Date
        Public Description As String
        Public Manufacturer As String
        Public PartNumber As String
        Public Vendor As String
        Public Price As Single
        Public Value As Single
        Public Condition As String
        Public HasWarranty As Boolean
        Public Warranty As String
        Public DatePurchased As Date
        Public WarrantyTimeRemaining As String
        Public WarrantyExpiration As String
        Public HasDuration As Boolean
        Public Duration As Long
        Public MilesRemaining As Long
        Public StartingMileage As Long
        Public EndingMileage As Long
        Public Age As String
        Public Warning As String
        Public Notes As String
        Public Other As String
        Public Created As String
        Public Modified As String

        ''' <summary>
        ''' Follows the same pattern as Part.ClearPart but zeroes EndingMileage instead of
        ''' CurrentMileage. DateBroken, like the other dates, keeps its value.
        ''' </summary>
        Public Sub ClearPart()
            With Me
                .ID = Nothing
                .Vehicle = Nothing
                .Name = ""
                .Category = ""
                .Description = ""
                .Manufacturer = ""
                .PartNumber = ""
                .Vendor = ""
                .Price = Nothing
                .Condition = ""
                .Warranty = ""
                .WarrantyTimeRemaining = ""
                .StartingMileage = Nothing
                .EndingMileage = Nothing
                .Age = ""
                .Notes = ""
            End With
        End Sub

    End Structure

    ''' <summary>
    ''' In a new instance every Boolean is False and every Integer is 0. QuickSearchType is Nothing
    ''' rather than an empty string until it is set.
    ''' </summary>
    Public Structure AutoMonitorSettings
        Public RememberLastVehicle As Boolean
        Public RememberLastVehicleWindow As Boolean
        Public RememberWindowPosition As Boolean
        Public HideWhenMinimized As Boolean
        Public SuppressDeleteParts As Boolean
        Public NotifyOil As Boolean

        Public AskNewPartCategory As Boolean
        Public AskNewManufacturer As Boolean
        Public AskNewVendor As Boolean
        Public AutoCaseTasks As Boolean
        Public AutoCaseTasksFull As Boolean
        Public AutoCaseParts As Boolean
        Public AutoCasePartsFull As Boolean
        Public AutosizePartColumns As Boolean
        Public AutosizeBrokenPartColumns As Boolean
        Public TaskListStandard As Boolean
        Public PartCategoriesChanged As Boolean
        Public QuickSearchSingle As Boolean
        Public QuickSearchType As String
        Public QuickSearchBrowser As Boolean
        Public QuickSearchColor As Boolean
        Public QuickSearchResultsFound As Integer
        Public QuickSearchPartsListed As Integer
        Public QuickSearchAnimate As Boolean
        Public QuickSearchAlways As Boolean
        Public QuickSearchAnimateSpeed As Integer
        Public AlwaysOnTop As Boolean
        Public SaveChangesRealtime As Boolean
        Public ShowPartTimes As Boolean


    End Structure

    ''' <summary>
    ''' Each Boolean here starts False in a new instance, so a flag reads as set only after code
    ''' assigns True to it.
    ''' </summary>
    Public Structure CurrentActivity
        Public AutoSizingColumns As Boolean
        Public SavingSettings As Boolean
        Public LoadingSettings As Boolean
        Public LoadingVehicle As Boolean
        Public LoadingTaskList As Boolean
        Public LoadingBrokenPart As Boolean
        Public LoadingPartList As Boolean
        Public LoadingViewSettings As Boolean
        Public ModalTask As Boolean
        Public ManualClickTask As Boolean
        Public InlineAddVendor As Boolean
        Public DataChanged As Boolean
        Public TasksDisplayed As Boolean
    End Structure

    ''' <summary>
    ''' Groups a ListView column collection with four ListBoxes. The structure stores only
    ''' references, so changes made through it act on the live controls.
    ''' </summary>
    Public Structure PartListViewSettings
        Public PartListColumns As ListView.ColumnHeaderCollection
        Public PartListColumns_All As ListBox
        Public PartListColumns_PartList As ListBox
        Public PartListColumns_Info1 As ListBox
        Public PartListColumns_Info2 As ListBox
    End Structure

    ''' <summary>
    ''' XYZ starts at zero, and Test and Btn are Nothing until assigned.
    ''' </summary>
    Public XYZ As Integer = 0
    Public Test As Form
    Public Btn As Button
End Module
