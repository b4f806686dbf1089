' Starts the program once through its own start path and answers its dialogs for the tests.
Imports System.Reflection

<SetUpFixture>
Public Class Harness
    ''' <summary>
    ''' The one main form, shared by every fixture in the run.
    ''' </summary>
    Public Shared Main As frmgarvirio
    Public Shared Data As String
    ''' <summary>
    ''' Actions for the next modal dialogs, used in order; with none queued a dialog is closed with
    ''' Cancel.
    ''' </summary>
    Private Shared ReadOnly Answers As New Queue(Of Action(Of Form))
    ''' <summary>
    ''' Title and control texts of every modal dialog seen, so tests can tell whether a dialog
    ''' appeared.
    ''' </summary>
    Public Shared ReadOnly Shown As New List(Of String)
    Private Shared WithEvents Watch As Timer

    <OneTimeSetUp>
    Public Sub Start()
        ' A new temporary folder per run, deleted again in Finish.
        Data = Path.Combine(Path.GetTempPath(), "garvirio-tests-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Data)
        ' Removing the settings key makes the program start with default settings.
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(AppSettings.settingskeypath, False)
        Directory.CreateDirectory(Path.Combine(Data, "disc1"))
        Directory.CreateDirectory(Path.Combine(Data, "disc2"))
        Environment.SetEnvironmentVariable("GARVIRIO_RIPS", Path.Combine(Data, "rips"))
        ' Maps drive D: to disc1 and E: to disc2, giving the burn tests two drives without real
        ' hardware.
        Environment.SetEnvironmentVariable("GARVIRIO_CDROMS", "D:=" & Path.Combine(Data, "disc1") & ";E:=" & Path.Combine(Data, "disc2"))
        Dim app As New Global.garvirio.My.MyApplication()
        ' Calls the application framework's protected OnCreateMainForm, which creates the main
        ' form and sets MainForm, and then reads that protected property.
        GetType(Global.garvirio.My.MyApplication).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Main = CType(GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app), frmgarvirio)
        Main.Show()
        Application.DoEvents()
        ' A Windows Forms timer ticks in the message loop that ShowDialog runs, so it can close
        ' dialogs while a test's call is still waiting on them.
        Watch = New Timer With {.Interval = 30}
        Watch.Start()
    End Sub

    <OneTimeTearDown>
    Public Sub Finish()
        Watch.Stop()
        Main.Hide()
        Directory.Delete(Data, True)
    End Sub

    ''' <summary>The next modal dialog is handed to this action, which must close it.</summary>
    Public Shared Sub OnDialog(ByVal action As Action(Of Form))
        Answers.Enqueue(action)
    End Sub

    ''' <summary>The next modal dialog is closed with this result.</summary>
    Public Shared Sub Answer(ByVal result As DialogResult)
        OnDialog(Sub(f) f.DialogResult = result)
    End Sub

    Public Shared ReadOnly Property Pending As Integer
        Get
            Return Answers.Count
        End Get
    End Property

    Private Shared Sub Watch_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Watch.Tick
        ' Copies the open forms first because closing a dialog changes the collection.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            ' Only visible modal forms are handled, one per tick, so dialogs are answered in the
            ' order they appear.
            If f.Modal AndAlso f.Visible Then
                Shown.Add(f.Text & ": " & String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                If Answers.Count > 0 Then
                    Answers.Dequeue()(f)
                Else
                    f.DialogResult = DialogResult.Cancel
                End If
                Exit For
            End If
        Next
    End Sub

    ''' <summary>Writes a small WAV file of the given length in seconds.</summary>
    Public Shared Function Wav(ByVal folder As String, ByVal name As String, ByVal seconds As Integer) As String
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, name)
        Dim rate As Integer = 1000
        Using w As New BinaryWriter(IO.File.Create(file))
            ' The RIFF size is the file length less 8 bytes: 36 + 1000 per second.
            w.Write("RIFF".ToCharArray) : w.Write(36 + rate * seconds) : w.Write("WAVEfmt ".ToCharArray)
            ' PCM, one channel, 1000 samples and 1000 bytes per second, 1-byte blocks, 8 bits per
            ' sample, so each second is 1000 zero bytes.
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(rate) : w.Write(rate) : w.Write(CShort(1)) : w.Write(CShort(8))
            w.Write("data".ToCharArray) : w.Write(rate * seconds) : w.Write(New Byte(rate * seconds - 1) {})
        End Using
        Return file
    End Function

    ''' <summary>Calls the control's protected OnXxx, which raises the event its Handles-joined handlers serve.</summary>
    Public Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        ' The method must take exactly the runtime type of e, so OnDragDrop needs a DragEventArgs.
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, New Type() {e.GetType()}, Nothing).Invoke(target, New Object() {e})
        ' Pumps so any messages posted by the handlers run before the test checks the result.
        Pump()
    End Sub

    ''' <summary>Answers the next dialog and keeps its title and message.</summary>
    Public Shared Function Reply(ByVal result As DialogResult) As List(Of String)
        Dim seen As New List(Of String)
        OnDialog(Sub(d)
                     ' The message is read from a private field of the program's message box form;
                     ' forms without it give an empty message.
                     Dim text As FieldInfo = d.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                     seen.Add(d.Text & ": " & If(text Is Nothing, String.Empty, CStr(text.GetValue(d))))
                     d.DialogResult = result
                 End Sub)
        ' The list fills only when the dialog shows, so the test reads it after the call that
        ' opens the dialog.
        Return seen
    End Function

    Public Shared Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub
End Class
