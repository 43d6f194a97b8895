''' <summary>
''' Lets the user create a new database file or open an existing one, then closes the form. Each
''' button first sets a cancel flag to True, and the matching dialog's FileOk handler clears it only
''' when a file is accepted. The open handler checks that the file is a database and that its
''' version matches, and it stores the chosen path in the "DBfile" registry value. cmdOpen_Click
''' then reads the flags and that registry value to decide whether to report a needed conversion or
''' activate the connection.
''' </summary>
Public Class frmNoDatabase

    Private Sub frmNoDatabase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ' Starts as True so that cancelling the dialog leaves it set; only dlgSave_FileOk clears
        ' it.
        pbCancelSave = True
        dlgSave.FileName = "New Vehicle Database"
        dlgSave.ShowDialog()
        If pbCancelSave Then Exit Sub
        DBfile = dlgSave.FileName
        CreateDatabase(DBfile)
        RegSettings.SetValue("DBfile", DBfile)
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Main.NotifyIcon1.Visible = False
        Application.Exit()
        End
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        ' Stays True unless dlgOpen_FileOk accepts a file.
        pbCancelOpen = True
        Me.Cursor = Cursors.WaitCursor
        ' Empty folder and name are passed when no path is stored or the stored file no longer
        ' exists.
        If IsNothing(RegSettings.GetValue("DBfile")) = True Then
            GetFile2("", "")
        Else
            If My.Computer.FileSystem.FileExists(RegSettings.GetValue("DBfile")) = False Then
                GetFile2("", "")
            Else
                GetFile2(My.Computer.FileSystem.GetParentPath(RegSettings.GetValue("DBfile")), My.Computer.FileSystem.GetName(RegSettings.GetValue("DBfile")))
            End If
        End If

        If pbCancelOpen = True Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If pbConvertDatabase Then
            Me.Cursor = Cursors.WaitCursor
            MsgBox("Converting databases from previous versions is not yet supported.", MsgBoxStyle.Exclamation, "Database Conversion")
            Me.Cursor = Cursors.Default
        Else
            ' Reads the path that dlgOpen_FileOk just stored.
            DBfile = RegSettings.GetValue("DBfile")
            ActivateConnection()
        End If
        Me.Close()
    End Sub

    Private Sub dlgOpen_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dlgOpen.FileOk
        Me.Cursor = Cursors.WaitCursor
        pbConvertDatabase = False
        Dim bDB As Boolean
        Dim bVers As Boolean

        bDB = VerifyDatabase(dlgOpen.FileName)

        If bDB = False Then
            MsgBox("This is not an Auto Monitor database", MsgBoxStyle.Critical, "Invalid Database")
            ' Cancelling keeps the dialog open so another file can be picked.
            e.Cancel = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        bVers = VerifyDatabaseVersion(dlgOpen.FileName)

        If bVers = False Then
            Dim bAns As Boolean
            bAns = Ask_ConvertDatabase()
            If bAns = True Then
                RegSettings.SetValue("DBfile", dlgOpen.FileName)
                ' Accepts the file but sends cmdOpen_Click down the conversion branch instead of
                ' connecting.
                pbConvertDatabase = True
                pbCancelOpen = False
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                e.Cancel = True
                Me.Cursor = Cursors.Default
                Exit Sub

            End If
        End If


        RegSettings.SetValue("DBfile", dlgOpen.FileName)
        pbCancelOpen = False
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub dlgSave_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dlgSave.FileOk
        pbCancelSave = False
    End Sub
End Class
