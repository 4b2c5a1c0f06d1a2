<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts in a freshly laid stand-in editor folder (stubs/editor-folder.sh), which is the
''' current directory, with none of the installer's registry keys and no stand-in running.
''' poseidon.env.vars fixes its paths at first use, so the folder's path never changes.
''' </summary>
Public MustInherit Class Editor
    Implements IDisposable

    Protected Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "poseidon-editor")
    Protected Shared ReadOnly FileTypes() As String = {".sqm", ".sqf", ".sqs", ".ext", ".cpp", ".hpp", ".h", ".cfg", ".xml", ".rpt", ".bio2s"}

    Public Sub New()
        Clean()
        Directory.SetCurrentDirectory(Path.GetTempPath())
        If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
        Dim script As String = Path.Combine(Path.GetDirectoryName(GetType(Editor).Assembly.Location), "..", "..", "..", "..", "stubs", "editor-folder.sh")
        Process.Start("bash", """" & script & """ """ & Folder & """").WaitForExit()
        Directory.SetCurrentDirectory(Folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clean()
    End Sub

    Private Shared Sub Clean()
        Process.Start("pkill", "-x poseidon").WaitForExit()
        ' A stand-in killed in an earlier run may stay listed until the system reaps it.
        Threading.SpinWait.SpinUntil(Function() Process.GetProcessesByName("poseidon").Length = 0, 30000)
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(poseidon.env.vars.regNode, False)
        Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree(poseidon.env.vars.masterFileType, False)
        For Each fileType In FileTypes
            Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree(fileType, False)
        Next
    End Sub

    ''' <summary>Writes a file of the given size under the folder, making its folders.</summary>
    Protected Shared Function Put(name As String, Optional size As Integer = 1) As String
        Dim file As String = Path.Combine(Folder, name)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        System.IO.File.WriteAllBytes(file, New Byte(size - 1) {})
        Return file
    End Function

    ''' <summary>
    ''' Runs the action while answering each message box it shows, in order, with the answers
    ''' given (OK past their end). Returns each box's caption and text as "caption: text".
    ''' Mono's message box keeps its text in the private field msgbox_text.
    ''' </summary>
    Protected Shared Function Shown(action As Action, ParamArray answers() As DialogResult) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If box.GetType().Name <> "MessageBoxForm" OrElse box.DialogResult <> DialogResult.None Then Continue For
                                       Dim text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                                       texts.Add(box.Text & ": " & text)
                                       box.DialogResult = If(texts.Count <= answers.Length, answers(texts.Count - 1), DialogResult.OK)
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function
End Class
