Option Explicit On

Imports Microsoft.VisualBasic.Interaction
Imports System.Threading
Imports System.Net

Public Class Updater

    Private Shared WithEvents bwUpdater As New System.ComponentModel.BackgroundWorker
    Private Shared WithEvents dlgSave As New SaveFileDialog

    Private Shared strUpdateAppName As String = Nothing
    Private Shared strUpdateURL As String = Nothing
    Private Shared strUpdateVersion As String = Nothing
    Private Shared strUpdateSaveFile As String = Nothing

    Public Shared Sub CheckUpdates(Optional ByVal intWait As Integer = 0)
        If Not bwUpdater.IsBusy Then
            bwUpdater.RunWorkerAsync(intWait)
        End If
    End Sub
    Private Shared Sub bwUpdater_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwUpdater.DoWork
        'This function must be run in a seperate thread in order to
        'prevent the application from freezing and to prevent the
        'application from exiting

        'Check every mirror because user trafic can crash a website and not allow updates to ever be checked!
        Dim strMirrors As String() = New String() {"http://www.mirror.example/download/", _
                "http://www.updates.example/download/"}

        'Wait before checking if a delay was requested
        If e.Argument > 0 Then
            Thread.Sleep(e.Argument)
        End If

        For Each strTempURL As String In strMirrors
            Try
                'Prepare the text file to be downloaded
                strTempURL = strTempURL & My.Application.Info.Title.Replace(" ", "_") & ".txt"

                'Download the the version file from the internet
                Dim request As WebRequest = WebRequest.Create(strTempURL)
                'Receive the response from the request
                Dim response As WebResponse = request.GetResponse
                'Open the response as a stream object
                Dim dataStream As System.IO.Stream = response.GetResponseStream
                'Read the stream using a StreamReader for easy access.
                Dim reader As System.IO.StreamReader = New System.IO.StreamReader(dataStream)

                'Read the first line of the stream (name of the program)
                strUpdateAppName = reader.ReadLine.Trim

                'Read the second line (current URL)
                strUpdateURL = reader.ReadLine.Trim

                'Read the third line of the stream (version)
                strUpdateVersion = reader.ReadLine.Trim

                'Close the streams
                reader.Close()
                dataStream.Close()
                response.Close()

                'Check the update
                If My.Application.Info.Title = strUpdateAppName Then 'make sure that the update is for this application
                    If My.Application.Info.Version.ToString(4) <> strUpdateVersion Then
                        e.Result = True
                    End If

                    'end the function because update information is now known
                    Exit For
                End If
            Catch ex As Exception
                'ignore any exceptions and try the next server
            End Try
        Next

    End Sub
    Private Shared Sub bwUpdater_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwUpdater.RunWorkerCompleted
        If CBool(e.Result) = True Then
            Beep()
            If MsgBox(My.Application.Info.Title & " v" & strUpdateVersion & " is available, would you like to download it?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Update") = MsgBoxResult.No Then
                Exit Sub
            Else
                Try
                    dlgSave.FileName = My.Application.Info.Title & ".zip"
                    dlgSave.Filter = "Zip File (*.zip)|*.zip"
                    If dlgSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                        strUpdateSaveFile = dlgSave.FileName
                        My.Computer.Network.DownloadFile(strUpdateURL, dlgSave.FileName, "", "", False, 30000, True)
                        MsgBox(My.Application.Info.Title & " v" & strUpdateVersion & " was saved to the following location:" & vbNewLine & strUpdateSaveFile, MsgBoxStyle.Information)
                    End If
                Catch ex As Exception
                    If TypeOf ex Is OperationCanceledException Then
                        'The user pressed cancel, delete the file and ignore all errors
                        Try
                            IO.File.Delete(strUpdateSaveFile)
                        Catch : End Try
                        MsgBox("Download cancelled.", MsgBoxStyle.Exclamation, "Update")
                    Else
                        MsgBox("Error downloading update: " & ex.Message, MsgBoxStyle.Critical, "Update")
                    End If

                End Try
            End If
        End If
    End Sub
    Private Shared Sub dlgSave_FileOK(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dlgSave.FileOk
        Try
            'verify that the file can be created
            If System.IO.File.Exists(dlgSave.FileName) Then
                If (New System.IO.FileInfo(dlgSave.FileName).IsReadOnly) Then
                    MsgBox("Selected file is read only.", MsgBoxStyle.Exclamation, "Save File")
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            MsgBox("Error accessing the selected file: " & ex.Message, MsgBoxStyle.Critical, "Save File")
            e.Cancel = True
        End Try
    End Sub
End Class
