Imports Microsoft.Win32
Imports poseidon

Public Class InstallerTests
    Inherits Editor

    ''' <summary>
    ''' Showing the window runs its Load handler, which fills the labels and boxes that the tests
    ''' read.
    ''' </summary>
    Private Shared Function Open() As install.main
        Dim window As New install.main
        window.Show()
        Return window
    End Function

    <Fact>
    Public Sub LoadShowsTheInstallStateOrClosesInAnIncompleteFolder()
        ' One 1500-byte cache file gives the "2 kb (1 files)" figure checked below.
        Put("Data\Packages\a.cache", 1500)
        ' This pre-existing association is why .sqf loads checked and green, while .sqm, which has
        ' no key, loads unchecked and red.
        Registry.ClassesRoot.CreateSubKey(".sqf").SetValue("", "BIStudio Script")
        Dim lang As String = Path.Combine(Folder, "Data\Packages\BIS_Common\menus\lang")
        File.WriteAllText(lang, "0407")
        Using window = Open()
            ' The version label reads "Undefined" because Clean removed the install key before the
            ' test.
            Assert.Equal({Folder, Folder, "Undefined", "0.1", "2 kb (1 files)"},
                         {window.Label5.Text, window.Label6.Text, window.Label7.Text, window.Label8.Text, window.Label10.Text})
            Assert.True(window.sqf.Checked)
            Assert.Equal(Color.DarkGreen, window.sqf.ForeColor)
            Assert.False(window.sqm.Checked)
            Assert.Equal(Color.DarkRed, window.sqm.ForeColor)
            Assert.Equal("French", window.lang_sel.Text)
        End Using
        ' The language box follows the lang file's contents, and a fresh window reads the file
        ' again when it opens.
        File.WriteAllText(lang, "0409")
        Using window = Open()
            Assert.Equal("English", window.lang_sel.Text)
        End Using

        ' Removing Extra makes the folder incomplete, so Load shows one error box and then the
        ' form disposes itself.
        Directory.Delete(Path.Combine(Folder, "Extra"))
        ' Open is not used here because the form closes during Show, and Shown must be there to
        ' answer its box.
        Dim incomplete As New install.main
        Assert.Single(Shown(AddressOf incomplete.Show))
        Assert.True(incomplete.IsDisposed)
    End Sub

    <Fact>
    Public Sub SelectAllAndSkipBoxesSwitchTheirGroups()
        Using window = Open()
            Dim boxes = window.GroupBox1.Controls.OfType(Of CheckBox)()
            ' There are eleven boxes, as many as the file types Clean deletes. Both groups stay
            ' disabled while their skip boxes remain ticked.
            Assert.Equal(11, boxes.Count)
            Assert.False(window.GroupBox1.Enabled)
            Assert.False(window.groupBox_lang.Enabled)

            window.skip_assoc.Checked = False
            Assert.True(window.GroupBox1.Enabled)
            ' The same button toggles every box and swaps its caption, so a second click undoes
            ' the first.
            window.btn_assoc_all.PerformClick()
            Assert.All(boxes, Sub(box) Assert.True(box.Checked))
            Assert.Equal("Deselect All", window.btn_assoc_all.Text)
            window.btn_assoc_all.PerformClick()
            Assert.All(boxes, Sub(box) Assert.False(box.Checked))
            Assert.Equal("Select All", window.btn_assoc_all.Text)

            window.skip_lang.Checked = False
            Assert.True(window.groupBox_lang.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InstallWritesAssociationsKeyAndVersionThenRefreshes()
        ' .xml starts out associated so that unticking it checks that install also removes an
        ' association.
        Registry.ClassesRoot.CreateSubKey(".xml").SetValue("", "BIStudio Script")
        Dim cache = Put("Data\a.cache"), compiled = Put("Extra\b.pyc")
        Dim window = Open()
        window.skip_assoc.Checked = False
        window.xml.Checked = False
        window.sqm.Checked = True
        ' Answering No leaves the editor stopped and the window open, and the button becomes
        ' "Refresh".
        Assert.Equal({"INSTALLATION DONE OR UPDATED: Do you want to start Poseidon now?"},
                     Shown(AddressOf window.btn_validate.PerformClick, DialogResult.No))
        Assert.True(main.checkFileAssoc(".sqm"))
        Assert.False(main.checkFileAssoc(".xml") OrElse main.checkFileAssoc(".sqf"))
        Assert.Equal(Color.DarkGreen, window.sqm.ForeColor)
        Assert.Equal("""" & env.vars.poseidonExePath & """ ""%l"" ", Registry.GetValue("HKEY_CLASSES_ROOT\BIStudio Script\shell\open\command", "", Nothing))
        Assert.Equal("0.1", main.getCurrentVersion())
        Assert.False(File.Exists(cache) OrElse File.Exists(compiled))
        Assert.Equal("0.1", File.ReadAllText(Path.Combine(Folder, "version")))
        Assert.Equal("Refresh", window.btn_validate.Text)
        Assert.False(window.IsDisposed)

        ' The second click refreshes instead of installing. Yes starts the editor and closes the
        ' window.
        Assert.Equal({"Success: Job done ;-)", "INSTALLATION DONE OR UPDATED: Do you want to start Poseidon now?"},
                     Shown(AddressOf window.btn_validate.PerformClick, DialogResult.OK, DialogResult.Yes))
        Assert.Equal("REFRESHED", window.stateDisp.Text)
        Assert.True(window.IsDisposed)
        ' The log appears asynchronously, so the test polls for it.
        Assert.True(Threading.SpinWait.SpinUntil(Function() File.Exists(Path.Combine(Folder, "poseidon.log")), 5000))
    End Sub
End Class
