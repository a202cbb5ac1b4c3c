Imports System.IO
Imports Microsoft.Win32
Imports Xunit

' Runs the built AutoDLLoad.exe under Mono as an installer does, against release keys of the
' tests' own in the current user's registry (Mono's registry here).
Public Class AutoDLLoadTests
    Implements IDisposable

    Const AutoCAD As String = "Software\Autodesk\AutoCAD\"
    ReadOnly Releases As String() = {"R97.1", "R97.3", "R96.1"}

    Public Sub New()
        For Each release In Releases
            Registry.CurrentUser.CreateSubKey(AutoCAD & release & "\ACAD-1:409\Applications").Close()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Using key = Registry.CurrentUser.OpenSubKey(AutoCAD, True)
            For Each release In Releases
                key.DeleteSubKeyTree(release, False)
            Next
        End Using
    End Sub

    Private Shared ReadOnly Exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AutoDLLoad.exe")

    ' The exit code when the program closed by itself within the given seconds; else Nothing,
    ' and it is killed.
    Private Shared Function Run(seconds As Integer, ParamArray args As String()) As Integer?
        Dim info As New ProcessStartInfo("mono", """" & Exe & """ """ & String.Join(""" """, args) & """")
        info.UseShellExecute = False
        Using p = Process.Start(info)
            If p.WaitForExit(seconds * 1000) Then Return p.ExitCode
            p.Kill()
            p.WaitForExit()
            Return Nothing
        End Using
    End Function

    Private Shared Function Entry(release As String) As RegistryKey
        Return Registry.CurrentUser.OpenSubKey(AutoCAD & release & "\ACAD-1:409\Applications\GARNERIXTool")
    End Function

    ' Closes the key it opens: Mono keeps a key that stays open as it was, so a later look would
    ' not see the program's changes.
    Private Shared Function Installed(release As String) As Boolean
        Using key = Entry(release)
            Return key IsNot Nothing
        End Using
    End Function

    <Theory>
    <InlineData("Other", "Tool.dll", "-I", "R97")>
    <InlineData("Farm Land", "Tool.dll", "-I")>
    Public Sub BadArgumentsShowSyntaxErrorAndWriteNothing(ParamArray args As String())
        Assert.Null(Run(5, args)) ' the Syntax error box holds the program open
        Assert.False(Installed("R97.1"))
    End Sub

    <Fact>
    Public Sub InstallWritesEntryUnderListedReleasesOnly()
        Assert.Equal(0, Run(60, "Farm Land", "Tool.dll", "-I", "R97"))
        For Each release In {"R97.1", "R97.3"}
            Using key = Entry(release)
                Assert.NotNull(key)
                Assert.Equal("Tool.dll from www.dltools.example", key.GetValue("DESCRIPTION"))
                Assert.Equal(2, key.GetValue("LOADCTRLS"))
                Assert.Equal(1, key.GetValue("MANAGED"))
                Assert.Equal(Path.Combine(Path.GetDirectoryName(Exe), "Tool.dll"), key.GetValue("LOADER"))
            End Using
        Next
        Assert.False(Installed("R96.1"))
    End Sub

    <Fact>
    Public Sub UninstallRemovesEntryUnderListedReleasesOnly()
        Assert.Equal(0, Run(60, "Farm Land", "Tool.dll", "-I", "R96,R97"))
        Assert.Equal(0, Run(60, "x", "Tool.dll", "-U", "R97"))
        Assert.False(Installed("R97.1"))
        Assert.False(Installed("R97.3"))
        Assert.True(Installed("R96.1"))
        Assert.Equal(0, Run(60, "x", "Tool.dll", "-U", "R97"))
        Assert.True(Installed("R96.1"))
    End Sub
End Class
