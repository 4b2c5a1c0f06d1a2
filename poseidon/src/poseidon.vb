' Supports installing and maintaining a desktop tool from its own folder. main checks that
' required files and folders exist, stops or starts running copies, records version and path in
' the current user's registry, edits shell file associations, and measures or deletes .cache and
' compiled .pyc files. Most paths come from env.vars, whose shared fields are fixed from the
' process's current directory when that class is first used. getPath and getCurrentVersion read
' back what writeRegistry stored, so version checks depend on that write having happened.
Imports Microsoft.VisualBasic.FileIO

Public Class main
    ''' <summary>
    ''' Checks every file and folder without stopping at the first gap, so the user sees one
    ''' critical message per missing item; returns False if any is missing, True only when all six
    ''' exist.
    ''' </summary>
    Public Shared Function mandatory() As Boolean
        'check if env is complete to suport poseidon
        Dim files() As String = New String() {env.vars.poseidonExePath, _
                                            env.vars.poseidonPath & "\poseidon.dll", _
                                            env.vars.poseidonPath & "\restoreDefault.exe"}
        Dim folders() As String = New String() {env.vars.poseidonPath & "\Data\Packages", _
                                               env.vars.poseidonPath & "\Docs & Licences", _
                                               env.vars.poseidonPath & "\Extra"}
        mandatory = True
        For Each file In files
            If Not System.IO.File.Exists(file) Then
                MsgBox("Cannot proceed, missing file: " & file, MsgBoxStyle.Critical, "Critical error")
                mandatory = False
            End If
        Next
        For Each folder In folders
            If Not System.IO.Directory.Exists(folder) Then
                MsgBox("Cannot proceed, missing folder: " & folder, MsgBoxStyle.Critical, "Critical error")
                mandatory = False
            End If
        Next
        Return mandatory
    End Function

    ''' <summary>
    ''' The result is inverted relative to the name: True means the user declined at least one
    ''' process, so a copy is still running. With no matching processes, or all accepted, it returns
    ''' False.
    ''' </summary>
    Public Shared Function killPoseidon() As Boolean
        Dim processKillError As Boolean = False
        Dim poseidons() As Process = Process.GetProcessesByName("poseidon")
        For Each proc In poseidons
            Console.Write(proc.ProcessName)
            If MsgBox("Recommended action: terminate " & proc.ProcessName & "?", MsgBoxStyle.YesNo, "Terminate?") = MsgBoxResult.Yes Then
                ' Kill is requested per process; the loop does not wait for the process to exit
                ' before moving on.
                proc.Kill()
            Else : processKillError = True
            End If
        Next
        Return processKillError
    End Function

    Public Shared Function runPoseidon() As Boolean
        ' Returns whether the executable was started, which is False when the user answers No.
        If MsgBox("Do you want to start Poseidon now?", MsgBoxStyle.YesNo, "INSTALLATION DONE OR UPDATED") = MsgBoxResult.Yes Then
            Process.Start(env.vars.poseidonExePath)
            Return True
        Else : Return False
        End If
    End Function

    Public Shared Sub runOther(ByVal applicationExePath As String)
        Dim startInfo As ProcessStartInfo = New ProcessStartInfo
        ' Existence is checked first, so a missing target yields a message instead of an exception
        ' from Process.Start.
        If System.IO.File.Exists(applicationExePath) Then
            startInfo.Arguments = ""
            startInfo.FileName = applicationExePath
            Console.WriteLine(applicationExePath)
            Process.Start(startInfo)
        Else
            MsgBox("Cannot proceed: " & applicationExePath & " executable is missing", MsgBoxStyle.Critical, "Critical error")
        End If
    End Sub

    Public Shared Function getPath() As String
        Dim path As String = String.Empty
        ' Prefers the "path" value written by writeRegistry and otherwise uses the current
        ' directory, which is also where env.vars.poseidonPath comes from. When the registry holds
        ' another folder, getCacheSize and getCacheFilesCount scan that folder, while the purge
        ' methods scan env.vars.poseidonPath.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Selrovel Interactive\Poseidon Tools", "path", Nothing) IsNot Nothing Then
            path = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Selrovel Interactive\Poseidon Tools", "path", "")
        Else
            path = System.IO.Directory.GetCurrentDirectory()
        End If
        Return path
    End Function

    Public Shared Function getCurrentVersion() As String
        Dim currentVersion As String = String.Empty
        ' The first read, with Nothing as the default, only tests presence; the second fetches the
        ' value.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Selrovel Interactive\Poseidon Tools", "version", Nothing) IsNot Nothing Then
            currentVersion = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Selrovel Interactive\Poseidon Tools", "version", "")
        Else
            currentVersion = "Undefined"
        End If
        Return currentVersion
    End Function

    Public Shared Function isUpdateNeeded(ByVal targetVersion As String) As Boolean
        Dim updateNeeded As Boolean = False
        ' Compares for inequality, not order: with no stored version, "Undefined" <> "1.2" gives
        ' True, and an installed "1.3" against target "1.2" is also True; only an exact match
        ' returns False.
        If getCurrentVersion() <> targetVersion Then updateNeeded = True
        Return updateNeeded
    End Function

    ''' <summary>
    ''' Sums the byte lengths of every .cache and .pyc file below getPath. Each Long length is
    ''' converted into the Integer total, so a total past Integer.MaxValue raises an
    ''' OverflowException.
    ''' </summary>
    Public Shared Function getCacheSize() As Integer
        Dim cacheSize As Integer = 0
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(getPath(), FileIO.SearchOption.SearchAllSubDirectories, "*.cache")
            cacheSize += My.Computer.FileSystem.GetFileInfo(foundFile).Length
        Next
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(getPath(), FileIO.SearchOption.SearchAllSubDirectories, "*.pyc")
            cacheSize += My.Computer.FileSystem.GetFileInfo(foundFile).Length
        Next
        Return cacheSize
    End Function

    ''' <summary>
    ''' Counts the same two patterns over the same folder as getCacheSize, so both describe one set
    ''' of files.
    ''' </summary>
    Public Shared Function getCacheFilesCount() As Integer
        Dim cacheCount As Integer = 0
        'search for compiled files
        cacheCount = My.Computer.FileSystem.GetFiles(getPath(), FileIO.SearchOption.SearchAllSubDirectories, "*.pyc").Count
        'search for cache files
        cacheCount += My.Computer.FileSystem.GetFiles(getPath(), FileIO.SearchOption.SearchAllSubDirectories, "*.cache").Count
        'return the number
        Return cacheCount
    End Function

    Public Shared Function checkFileAssoc(ByVal fileType As String) As Boolean
        ' Reads the default value of the type's key under HKEY_CLASSES_ROOT. "none" comes back
        ' when the key lacks that value, and Nothing when the key is missing; both compare unequal
        ' to the master file type, giving False.
        Dim assoc As Object = My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\" & fileType, "", "none")
        If assoc = "BIStudio Script" Then Return True Else Return False
    End Function

    Public Shared Function byteToMegaByte(ByVal value As Integer) As Integer
        ' Divides by 1000 once and converts the Double back to Integer with round-half-to-even, so
        ' 1500 gives 2, 2500 gives 2 and 499 gives 0.
        Return value / 1000
    End Function

    ''' <summary>
    ''' fileType is late-bound and must expose checkState, Text and ForeColor; Text is used directly
    ''' as the key name under HKEY_CLASSES_ROOT.
    ''' </summary>
    Public Shared Sub makeFileAssoc(ByVal fileType)
        ' A checked box writes the association. Otherwise it is removed only in the ForeColor
        ' branch.
        If fileType.checkState = CheckState.Checked Then
            My.Computer.Registry.ClassesRoot.CreateSubKey(fileType.Text).SetValue("", "BIStudio Script", Microsoft.Win32.RegistryValueKind.String)
        ElseIf fileType.ForeColor = Color.DarkGreen Then
            ' Removes the whole key tree for that type, not only its default value; False
            ' suppresses the exception when the key is absent.
            My.Computer.Registry.ClassesRoot.DeleteSubKeyTree(fileType.Text, False)
        End If
    End Sub

    ''' <summary>
    ''' Stores the values that getCurrentVersion and getPath read back, so after this call
    ''' isUpdateNeeded(version) returns False.
    ''' </summary>
    Public Shared Sub writeRegistry(ByVal version As String)
        My.Computer.Registry.CurrentUser.CreateSubKey("SOFTWARE\Selrovel Interactive\Poseidon Tools", Microsoft.Win32.RegistryKeyPermissionCheck.[Default])
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Selrovel Interactive\Poseidon Tools", "version", version)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Selrovel Interactive\Poseidon Tools", "gui", "poseidon.exe")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Selrovel Interactive\Poseidon Tools", "path", env.vars.poseidonPath)
    End Sub

    Public Shared Sub purgeCache(Optional ByVal updateProgressBar As Boolean = False, Optional ByRef progressBar As Object = Nothing)
        For Each foundFile In My.Computer.FileSystem.GetFiles(env.vars.poseidonPath, FileIO.SearchOption.SearchAllSubDirectories, "*.cache")
            ' Files go to the Recycle Bin; if the user cancels a deletion, ThrowException raises
            ' OperationCanceledException and the remaining files are left in place.
            My.Computer.FileSystem.DeleteFile(foundFile, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, _
                                      Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            ' progressBar is touched only when updateProgressBar is True. Each file adds 0.25.
            If updateProgressBar = True Then progressBar.value += 0.25
            Console.WriteLine("removed: " & foundFile)
        Next
    End Sub

    Public Shared Sub purgeCompiled(Optional ByVal updateProgressBar As Boolean = False, Optional ByRef progressBar As Object = Nothing)
        For Each foundFile In My.Computer.FileSystem.GetFiles(env.vars.poseidonPath, FileIO.SearchOption.SearchAllSubDirectories, "*.pyc")
            My.Computer.FileSystem.DeleteFile(foundFile, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, _
                                      Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            If updateProgressBar = True Then progressBar.value += 0.25
            Console.WriteLine("removed: " & foundFile)
        Next
    End Sub

    Public Shared Sub purgeSettings()
        ' Existence is tested under env.vars.poseidonPath, but the delete uses a relative path
        ' resolved against the current directory; the two agree only while that is still the same
        ' folder. Unlike the cache purges, these deletions are permanent.
        If System.IO.Directory.Exists(env.vars.poseidonPath & "\data\Settings") Then My.Computer.FileSystem.DeleteDirectory("data\Settings", FileIO.DeleteDirectoryOption.DeleteAllContents)
        If System.IO.Directory.Exists(env.vars.poseidonPath & "\data\Installed Packages") Then My.Computer.FileSystem.DeleteDirectory("data\Installed Packages", FileIO.DeleteDirectoryOption.DeleteAllContents)
    End Sub

    ''' <summary>
    ''' keepSetting defaults to True, so settings and installed-package data survive unless the
    ''' caller passes False; cache and compiled files are always purged first, without progress
    ''' updates.
    ''' </summary>
    Public Shared Sub purgeAll(Optional ByVal keepSetting As Boolean = True)
        purgeCache()
        purgeCompiled()
        If Not keepSetting Then purgeSettings()
    End Sub


End Class

Namespace env
Public Class vars
    ''' <summary>
    ''' Shared fields initialize in declaration order on first use of the class, so the paths below
    ''' build on this value. Assigning poseidonPath later does not update them, and later changes to
    ''' the current directory are not seen.
    ''' </summary>
    Public Shared poseidonPath As String = System.IO.Directory.GetCurrentDirectory()
    Public Shared poseidonExePath As String = poseidonPath & "\poseidon.exe"
    ''' <summary>
    ''' BinPath and menusPath end with a backslash, unlike poseidonPath, so file names are appended
    ''' directly to them.
    ''' </summary>
    Public Shared BinPath As String = poseidonPath & "\Data\Packages\Bin\"
    Public Shared menusPath As String = poseidonPath & "\Data\Packages\BIS_Common\menus\"

    'const
    Public Const biki As String = "https://community.bistudio.com/wiki/Poseidon_Tools"
    Public Const url As String = "http://tools.example"
    ''' <summary>
    ''' main repeats these registry names and the master file type as literals instead of using
    ''' these constants, so a change here must also be made there.
    ''' </summary>
    Public Const regNode As String = "SOFTWARE\Selrovel Interactive\Poseidon Tools"
    Public Const regNodeFull As String = "HKEY_CURRENT_USER\SOFTWARE\Selrovel Interactive\Poseidon Tools"
    Public Const masterFileType As String = "BIStudio Script"
End Class

Public Class functions
    ''' <summary>
    ''' Binds the Win32 Sleep function, which blocks the calling thread for the given number of
    ''' milliseconds.
    ''' </summary>
    Declare Sub Sleep Lib "kernel32.dll" (ByVal Milliseconds As Int32)
End Class
End Namespace
