Imports poseidon

Public Class PoseidonTests
    Inherits Editor

    <Fact>
    Public Sub FolderCheckNamesEachMissingItem()
        Dim complete As Boolean
        ' A complete folder passes without showing any box.
        Assert.Empty(Shown(Sub() complete = main.mandatory()))
        Assert.True(complete)

        File.Delete(Path.Combine(Folder, "restoreDefault.exe"))
        Directory.Delete(Path.Combine(Folder, "Extra"))
        ' Every missing item gets its own box rather than the check stopping at the first one.
        Dim texts = Shown(Sub() complete = main.mandatory())
        Assert.False(complete)
        Assert.Equal({"Critical error: Cannot proceed, missing file: " & Folder & "\restoreDefault.exe",
                      "Critical error: Cannot proceed, missing folder: " & Folder & "\Extra"}, texts)
    End Sub

    <Fact>
    Public Sub InstallStateComesFromTheRegistryKey()
        ' With no install key, the path falls back to the current directory, which here is Folder.
        Assert.Equal(Folder, main.getPath())
        Assert.Equal("Undefined", main.getCurrentVersion())
        Assert.True(main.isUpdateNeeded("0.1"))

        main.writeRegistry("0.1")
        ' After writeRegistry, moving away from Folder shows that the path now comes from the key.
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Assert.Equal(Folder, main.getPath())
        Assert.Equal("0.1", main.getCurrentVersion())
        Assert.False(main.isUpdateNeeded("0.1"))
        ' "0.10" differs from the stored "0.1" and counts as an update, so this is not a numeric
        ' equality.
        Assert.True(main.isUpdateNeeded("0.10"))
    End Sub

    <Fact>
    Public Sub CacheFiguresCountCacheAndCompiledFilesOnly()
        Put("Data\Packages\a.cache", 1500)
        Put("Extra\deep\b.pyc", 1000)
        Put("Extra\c.txt", 5000)
        ' Only the .cache and .pyc files count, nested ones included. The 5000-byte .txt file is
        ' ignored.
        Assert.Equal(2500, main.getCacheSize())
        Assert.Equal(2, main.getCacheFilesCount())
        ' 2500 bytes and 1500 bytes both give 2, so a half rounds down at 2.5 and up at 1.5.
        Assert.Equal(2, main.byteToMegaByte(2500))
        Assert.Equal(2, main.byteToMegaByte(1500))
    End Sub

    <Fact>
    Public Sub EachPurgeRemovesItsOwnKind()
        ' The settings file survives the default purgeAll, and only purgeAll(False) deletes it.
        Dim cache = Put("Data\a.cache"), compiled = Put("Extra\b.pyc"), settings = Put("data\Settings\s.ini")
        main.purgeCache()
        Assert.False(File.Exists(cache))
        Assert.True(File.Exists(compiled))
        main.purgeCompiled()
        Assert.False(File.Exists(compiled))

        cache = Put("Data\a.cache") : compiled = Put("Extra\b.pyc")
        main.purgeAll()
        Assert.False(File.Exists(cache) OrElse File.Exists(compiled))
        Assert.True(File.Exists(settings))
        main.purgeAll(False)
        Assert.False(File.Exists(settings))
    End Sub

    <Fact>
    Public Sub AssociationFollowsTheBoxAndItsColour()
        ' A ticked box creates the association whatever its colour.
        Dim box As New CheckBox With {.Text = ".sqm", .Checked = True}
        main.makeFileAssoc(box)
        Assert.True(main.checkFileAssoc(".sqm"))

        box.Checked = False
        ' An unticked red box is read as not associated, so nothing is removed.
        box.ForeColor = Color.DarkRed
        main.makeFileAssoc(box)
        Assert.True(main.checkFileAssoc(".sqm"))

        ' Only an unticked green box, which marks an existing association, removes it.
        box.ForeColor = Color.DarkGreen
        main.makeFileAssoc(box)
        Assert.False(main.checkFileAssoc(".sqm"))
    End Sub

    <Fact>
    Public Sub EditorIsStartedAndEndedOnlyWhenAsked()
        Dim log As String = Path.Combine(Folder, "poseidon.log")
        Dim started As Boolean
        ' When the prompt is declined, runPoseidon returns False and starts nothing, as the
        ' missing log confirms.
        Shown(Sub() started = main.runPoseidon(), DialogResult.No)
        Assert.False(started)
        Assert.Equal({"Critical error: Cannot proceed: missing.exe executable is missing"}, Shown(Sub() main.runOther("missing.exe")))
        Assert.False(File.Exists(log))

        ' An editor started from outside the installer; the shell waits for it, so ends with it.
        Dim shell = Process.Start("bash", "-c '""$0"" & wait' """ & Path.Combine(Folder, "poseidon.exe") & """")
        Assert.True(Threading.SpinWait.SpinUntil(Function() Process.GetProcessesByName("poseidon").Length = 1, 5000))
        ' killPoseidon finds an editor it did not start, and a Yes answer ends it along with the
        ' waiting shell.
        Assert.Equal({"Terminate?: Recommended action: terminate poseidon?"}, Shown(Sub() main.killPoseidon(), DialogResult.Yes))
        Assert.True(shell.WaitForExit(5000))

        Shown(Sub() started = main.runPoseidon(), DialogResult.Yes)
        Assert.True(started)
        ' The log is written asynchronously, so the test polls its line count.
        Assert.True(Threading.SpinWait.SpinUntil(Function() File.ReadAllLines(log).Length = 2, 5000))
    End Sub
End Class
