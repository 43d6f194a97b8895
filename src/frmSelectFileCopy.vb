''' <summary>
''' Closes the form, first setting DBfile to the save dialog's file when rbNew is checked.
''' </summary>
Public Class frmSelectFileCopy

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        If rbNew.Checked Then
            DBfile = Main.dlgSave.FileName
        End If
        Me.Close()
    End Sub
End Class
