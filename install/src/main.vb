' Sets up the installer form: after a precondition check it shows the install path, the installed
' version against the bundled version, the cache size and the current file associations, colouring
' each green or red. The validate button can end running processes, rewrite the shell open command
' and the associations for the eleven extension checkboxes, record the version in the registry and
' in a version file, purge caches, and then call init again to refresh the display. init is the
' shared refresh routine and reads paths taken from poseidon.env.vars. The assocAll flag keeps the
' select-all button's label in step with the boxes.
Imports poseidon
Public Class main

    'Application settings
    Dim assocAll As Boolean = FALSE
    Dim currentPath = poseidon.env.vars.poseidonPath
    Dim poseidonExePath As String = poseidon.env.vars.poseidonExePath
    ''' <summary>
    ''' Both fields start as "Undefined", the same marker init compares label text against before
    ''' turning a label red.
    ''' </summary>
    Dim AppCurrentVersion As String = "Undefined"
    Dim AppCurrentPath As String = AppCurrentVersion 'Same value but different Datasource
    Const poseidon_URL = "http://tools.example"
    Const poseidon_biki = "https://community.bistudio.com/wiki/Poseidon_Tools"

    'Buttons initialization
    Private Sub btn_about_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Process.Start(poseidon_URL)
    End Sub
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ExitApplication()
    End Sub


    'This function end the application wihtout exception
    Public Sub ExitApplication()
        Me.Close()
    End Sub

    Public Sub init()

        Label6.Text = currentPath
        ' The path returned by getPath replaces the initial value, and the label turns red only
        ' when that path is exactly "Undefined".
        AppCurrentPath = poseidon.main.getPath()

        Label5.text = AppCurrentPath
        If Label5.text = "Undefined" Then
            Label5.ForeColor = Color.DarkRed
        End If

        ' A matching path turns both labels green, overriding the red set above. It also checks
        ' skip_assoc, whose handler disables GroupBox1, so the association step is skipped by
        ' default.
        If currentPath = AppCurrentPath Then
            Label5.ForeColor = Color.DarkGreen
            Label6.ForeColor = Color.DarkGreen
            skip_assoc.Checked = True
        End If

        AppCurrentVersion = poseidon.main.getCurrentVersion()
        Label7.Text = AppCurrentVersion

        If Label7.Text = "Undefined" Then
            Label7.ForeColor = Color.DarkRed
        End If

        ' Any mismatch with the bundled resource version, including "Undefined", leaves Label7
        ' red. Only a match turns both version labels green.
        If AppCurrentVersion = My.Resources.str_version Then
            Label7.ForeColor = Color.DarkGreen
            Label8.ForeColor = Color.DarkGreen
        Else
            Label7.ForeColor = Color.DarkRed
        End If

        Label8.Text = My.Resources.str_version

        Dim size = poseidon.main.byteToMegaByte(poseidon.main.getCacheSize())
        Dim count = poseidon.main.getCacheFilesCount
        Label10.Text = size & " kb (" & count & " files)"


        ' Each box's Text is the extension that checkAssoc queries, so every box ends up checked
        ' exactly when that association already exists.
        Dim fileType() As Object = {sqm, sqf, sqs, ext, cpp, hpp, h, cfg, xml, rpt, bio2s}
        For Each ft In fileType
            checkAssoc(ft)
        Next

        ' A lang file whose whole contents are "0409" selects index 0, and any other contents
        ' select index 1. If there is no file, index 0 is used. The language step is then checked
        ' as skipped and locked in every case.
        If My.Computer.FileSystem.FileExists(env.vars.menusPath & "lang") Then
            Dim fileLanguage As String = My.Computer.FileSystem.ReadAllText(env.vars.menusPath & "lang")
            If fileLanguage = "0409" Then
                lang_sel.SelectedIndex = 0
            Else
                lang_sel.SelectedIndex = 1
            End If
        Else
            lang_sel.SelectedIndex = 0
        End If
            skip_lang.Checked = True
            skip_lang.Enabled = False

    End Sub

    Public Sub main_Load(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load

        ' If mandatory returns False, the form closes without running init.
        If poseidon.main.mandatory() Then
            init()
            stateDisp.Text = "READY TO PROCEED"
            stateDisp.ForeColor = Color.DarkRed
        Else
            Me.Close()
        End If

    End Sub

    Private Sub btn_assoc_all_Click(sender As System.Object, e As System.EventArgs)

        Dim fileType() As Object = {sqm, sqf, sqs, ext, cpp, hpp, h, cfg, xml, rpt, bio2s}

        'Select All
        If assocAll = FALSE Then
            For Each ft In fileType
                ft.CheckState = CheckState.Checked
            Next
            btn_assoc_all.Text = "Deselect All"
            assocAll = True

        Else

            For Each ft In fileType
                ft.CheckState = CheckState.Unchecked
            Next
            btn_assoc_all.Text = "Select All"
            assocAll = FALSE
        End If
    End Sub

    ''' <summary>
    ''' The box's Text, for example ".sqm", is the extension checked.
    ''' </summary>
    Private Sub checkAssoc(ByVal fileType)

        If poseidon.main.checkFileAssoc(fileType.Text) Then
            fileType.ForeColor = Color.DarkGreen
            fileType.checkState = CheckState.Checked
        Else
            fileType.ForeColor = Color.DarkRed
            fileType.checkState = CheckState.Unchecked
        End If

    End Sub

    ''' <summary>
    ''' Each call adds 2 to the progress bar. Over eleven boxes that is 22, which takes the bar from
    ''' 10 to 32 before the later +12 and +15 steps, and the bar is then forced to 100.
    ''' </summary>
    Private Sub assocFileType(ByVal fileType)

        stateDisp.Text = "check " + fileType.text
        poseidon.main.makeFileAssoc(fileType)
        ProgressBar1.value = ProgressBar1.value + 2

    End Sub


    'MAIN
    Private Sub btn_validate_Click(sender As System.Object, e As System.EventArgs) Handles btn_validate.Click

        ' The user is asked about each process with this name, and only a Yes answer kills it.
        Dim poseidons As Process() = Process.GetProcessesByName("poseidon")

        For Each p As Process In poseidons
            Console.Write(p.ProcessName)
            If MsgBox("Recommended action: terminate " & p.ProcessName & "?", MsgBoxStyle.YesNo, "Terminate?") = MsgBoxResult.Yes Then
                p.Kill()
            End If
        Next

        ProgressBar1.value = 10

        If Not skip_assoc.Checked Then

            ' The old class key is deleted with its whole subtree, but only if it can be opened
            ' for writing. The new open command wraps the exe path in quotes and passes "%l" as a
            ' quoted argument.
            If Not My.Computer.Registry.ClassesRoot.OpenSubKey("Arma File", True) Is Nothing Then
                My.Computer.Registry.ClassesRoot.DeleteSubKeyTree("Arma File")
            End If

            'Associate file to CPP editor
            My.Computer.Registry.ClassesRoot.CreateSubKey("BIStudio Script\shell\open\command").SetValue("", """" & poseidonExePath & """ ""%l"" ", Microsoft.Win32.RegistryValueKind.String)

            Dim fileType() As Object = {sqm, sqf, sqs, ext, cpp, hpp, h, cfg, xml, rpt, bio2s}
            For Each ft In fileType
                assocFileType(ft)
            Next

        End If
        ' The version is written to the registry even when the association step is skipped.
        poseidon.main.writeRegistry(My.Resources.str_version)
        ProgressBar1.value = ProgressBar1.value + 12


        stateDisp.Text = "purge cache"
        ' Processes are ended through killPoseidon before the two purges, and each purge receives
        ' the progress bar.
        poseidon.main.killPoseidon()
        poseidon.main.purgeCache(True, ProgressBar1)
        poseidon.main.purgeCompiled(True, ProgressBar1)
        ' Running init again rereads every label and resets each checkbox to the association that
        ' now actually exists.
        init()

        ProgressBar1.value = ProgressBar1.value + 15
        stateDisp.Text = "INSTALLATION DONE OR UPDATED"
        stateDisp.ForeColor = Color.DarkGreen
        ProgressBar1.value = 100
        ProgressBar1.Hide()

        ' The version file is overwritten, not appended, because the append argument is False.
        My.Computer.FileSystem.WriteAllText(poseidon.env.vars.poseidonPath & "\version", My.Resources.str_version, False)

        ' The text only becomes "Refresh" further down, so this message appears only on the second
        ' and later clicks.
        If btn_validate.Text = "Refresh" Then
            MsgBox("Job done ;-)", MsgBoxStyle.Information, "Success")
            stateDisp.text = "REFRESHED"
        End If

        ' A True result from runPoseidon closes the form.
        If poseidon.main.runPoseidon Then Me.Close()

        btn_validate.Text = "Refresh"
        btn_cancel.Select()
    End Sub

    Private Sub btn_help_Click(sender As System.Object, e As System.EventArgs) Handles btn_help.Click
        Process.Start(poseidon_biki)
    End Sub

    ''' <summary>
    ''' This is the select-all handler that is wired to the button. It sets each of the eleven boxes
    ''' directly and flips assocAll.
    ''' </summary>
    Private Sub btn_assoc_all_Click_1(sender As System.Object, e As System.EventArgs) Handles btn_assoc_all.Click

        If assocAll = FALSE Then
            sqm.CheckState = CheckState.Checked
            sqf.CheckState = CheckState.Checked
            sqs.CheckState = CheckState.Checked
            ext.CheckState = CheckState.Checked
            cpp.CheckState = CheckState.Checked
            hpp.CheckState = CheckState.Checked
            h.CheckState = CheckState.Checked
            cfg.CheckState = CheckState.Checked
            xml.CheckState = CheckState.Checked
            rpt.CheckState = CheckState.Checked
            bio2s.CheckState = CheckState.Checked
            btn_assoc_all.Text = "Deselect All"
            assocAll = True
        Else

            sqm.CheckState = CheckState.Unchecked
            sqf.CheckState = CheckState.Unchecked
            sqs.CheckState = CheckState.Unchecked
            ext.CheckState = CheckState.Unchecked
            cpp.CheckState = CheckState.Unchecked
            hpp.CheckState = CheckState.Unchecked
            h.CheckState = CheckState.Unchecked
            cfg.CheckState = CheckState.Unchecked
            xml.CheckState = CheckState.Unchecked
            rpt.CheckState = CheckState.Unchecked
            bio2s.CheckState = CheckState.Unchecked
            btn_assoc_all.Text = "Select All"
            assocAll = FALSE
        End If
    End Sub

    'Skip options
    Private Sub skip_assoc_CheckedChanged(sender As Object, e As EventArgs) Handles skip_assoc.CheckedChanged
        ' While checked, GroupBox1 is disabled, so the association boxes cannot be edited. This
        ' also fires when init checks the box in code.
        If sender.Checked = True Then
            GroupBox1.Enabled = FALSE
        Else
            GroupBox1.Enabled = True
        End If
    End Sub

    Private Sub skip_lang_CheckedChanged(sender As Object, e As EventArgs) Handles skip_lang.CheckedChanged
        ' Because init always checks and disables skip_lang, this handler leaves the language
        ' group disabled.
        If sender.checked = True Then
            groupBox_lang.Enabled = FALSE
        Else
            groupBox_lang.Enabled = TRUE
        End If
    End Sub
End Class
