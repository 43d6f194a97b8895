Imports System.Collections.Generic
Imports System.Linq
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as its user does: the main window is shown once, a new database is loaded
''' for each test, and modal windows are answered in turn by the steps a test queues.
''' </summary>
Module Harness

    Public ReadOnly Property Forms As AutoMonitor.My.MyProject.MyForms
        Get
            Return AutoMonitor.My.MyProject.Forms
        End Get
    End Property

    Private Started As Boolean
    Private Steps As New Queue(Of Action(Of Form))
    Private Busy As New List(Of Form)
    Private Done As New Dictionary(Of Form, Date)
    Private WithEvents Poll As New Timer With {.Interval = 50}
    Public Seen As New List(Of String)
    Private Failures As New List(Of String)
    Private Deadline As Date

    ''' <summary>Runs a handler of a form or module by name, as its event would.</summary>
    Sub Run(ByVal target As Object, ByVal handler As String, Optional ByVal e As Object = Nothing)
        Run(target, target, handler, e)
    End Sub

    ''' <summary>The same, for a handler that reads which control sent the event.</summary>
    Sub Run(ByVal sender As Object, ByVal target As Object, ByVal handler As String, ByVal e As Object)
        target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(target, New Object() {sender, e})
    End Sub

    Function TempFile(ByVal name As String) As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "automonitor-tests")
        IO.Directory.CreateDirectory(folder)
        Return IO.Path.Combine(folder, Guid.NewGuid().ToString("N") & "-" & name)
    End Function

    ''' <summary>Writes a new database and loads it; the main window is started on first use.</summary>
    Function Fresh() As String
        Dim path As String = TempFile("test.amd")
        Failures.Clear()
        Seen.Clear()
        ' A window nobody answers is closed after the deadline, so no test hangs.
        Deadline = Date.Now.AddSeconds(60)
        Poll.Enabled = True
        CreateDatabase(path)
        If Not Started Then
            Call LoadSettings()
            RegOptions.SetValue("SaveChangesRealtime", False)
            RegSettings.SetValue("DBfile", path)
            Forms.Main.Show()
            Started = True
        Else
            DBfile = path
            RegSettings.SetValue("DBfile", path)
            Call ActivateConnection()
        End If
        xCS.SaveChangesRealtime = False
        Pump()
        Return path
    End Function

    ''' <summary>Lets queued window messages and timers run.</summary>
    Sub Pump(Optional ByVal ms As Integer = 300)
        Dim t As Date = Date.Now.AddMilliseconds(ms)
        Do While Date.Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Pumps until the condition holds, for at most the given seconds.</summary>
    Sub PumpUntil(ByVal condition As Func(Of Boolean), ByVal seconds As Integer)
        Dim t As Date = Date.Now.AddSeconds(seconds)
        Do Until condition() Or Date.Now > t
            Pump(100)
        Loop
    End Sub

    ''' <summary>Queues answers for the next modal windows, one step a window, in order.</summary>
    Sub Answer(ByVal ParamArray StepList() As Action(Of Form))
        For Each s As Action(Of Form) In StepList
            Steps.Enqueue(s)
        Next
        Deadline = Date.Now.AddSeconds(30)
        Poll.Enabled = True
    End Sub

    Private Sub Poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Poll.Tick
        If Date.Now > Deadline Then
            ' A window that never came, or never closed, fails the test instead of hanging it.
            For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
                If f.Modal And f.Visible Then Failures.Add(f.Text & " left open") : f.Close()
            Next
            If Steps.Count > 0 Then Failures.Add("timed out with " & Steps.Count & " steps left")
            Steps.Clear()
            Deadline = Date.Now.AddSeconds(30)
            Exit Sub
        End If
        If Steps.Count = 0 Then Exit Sub
        For Each f As Form In Application.OpenForms
            ' A window just answered gets time to close; one that stays open may be answered again.
            If f.Visible And f.Modal And Not Busy.Contains(f) And (Not Done.ContainsKey(f) OrElse Date.Now > Done(f)) Then
                Dim s As Action(Of Form) = Steps.Dequeue()
                Busy.Add(f)
                Seen.Add(f.Text)
                ' Run outside the tick: Mono does not tick a timer again while its tick runs, and
                ' the step may open the next modal window.
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    Try
                                                        s(f)
                                                    Catch ex As Exception
                                                        Failures.Add(f.Text & ": " & ex.Message)
                                                        f.Close()
                                                    Finally
                                                        Busy.Remove(f)
                                                        Done(f) = Date.Now.AddMilliseconds(500)
                                                    End Try
                                                End Sub))
                Exit For
            End If
        Next
    End Sub

    Function Find(Of T As Control)(ByVal parent As Control, ByVal test As Func(Of T, Boolean)) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso test(CType(c, T)) Then Return CType(c, T)
            Dim inner As T = Find(Of T)(c, test)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Clicks the button whose caption is the given text.</summary>
    Sub Press(ByVal f As Form, ByVal caption As String)
        Find(Of Button)(f, Function(b) b.Text.Replace("&", "").Trim() = caption).PerformClick()
    End Sub

    ''' <summary>Types a path into a file dialog and confirms it.</summary>
    Function ChooseFile(ByVal path As String) As Action(Of Form)
        Return Sub(f)
                   Find(Of ComboBox)(f, Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   Press(f, If(f.Text.StartsWith("Save"), "Save", "Open"))
               End Sub
    End Function

    Function Button(ByVal caption As String) As Action(Of Form)
        Return Sub(f) Press(f, caption)
    End Function

    Sub AssertAllAnswered()
        Assert.True(Failures.Count = 0, String.Join("; ", Failures) & " seen: " & String.Join(", ", Seen))
        Assert.Equal(0, Steps.Count)
    End Sub

End Module
