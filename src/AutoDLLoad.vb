' Registers or removes an add-in entry in the current user's registry for each installed product
' version whose name appears in a command-line list. On load the form reads and checks its
' arguments, hides itself, then walks the registry tree under Path depth-first. That walk collects
' each Applications subkey, with its version key name, into DataGridView1. The grid then drives a
' write or a delete pass, chosen by whether argument 3 is "-U", and the form closes. Main must set
' InstallKey before the walk, since Search copies it into each row.
Imports Microsoft.Win32

Public Class AutoDLLoad
    Public cnt As Integer
    Public sGridRow(2) As String
    Public InstallPath, InstallApp, InstallKey As String
    Public MyArgs As String() = Environment.GetCommandLineArgs()
    ''' <summary>
    ''' Argument 4 is a comma-separated list such as "R17,R18"; with fewer than five arguments the
    ''' list is empty and IsVersionCorrect rejects every row.
    ''' </summary>
    Public InstallVersions As String() = If(MyArgs.Length > 4, MyArgs(4).Split(","c), New String() {})

    Dim Path As String = "Software\Autodesk\AutoCAD\"
    Dim SearchProductName As String = "Applications"
    ''' <summary>
    ''' Matched with Like against upper-cased subkey names: any prefix, a literal R, two digits, a
    ''' dot and one digit, so "R18.0" matches and "R18" does not.
    ''' </summary>
    Dim SearchStr As String = "*R##.#"


    Sub GetArgs()
        Main(Environment.GetCommandLineArgs())
    End Sub

    Private Sub Main(ByVal args As String())
        ' With fewer than five arguments, End stops the process after the message; args(0) is the
        ' executable's own path as returned by GetCommandLineArgs.
        If args Is Nothing OrElse args.Length < 5 Then
            MsgBox("AutoDLLoad Syntax error." + vbCr + vbCr + "Copyright © 2009 www.dltools.example ", MsgBoxStyle.Critical, "Invalid Parameters")
            Me.Close()
            End
        Else
            InstallPath = args(0)
            ' InStrRev gives a 1-based position, so the kept length includes the separator:
            ' "C:\Tools\x.exe" becomes "C:\Tools\".
            InstallPath = InstallPath.Substring(0, InStrRev(InstallPath, IO.Path.DirectorySeparatorChar))
            ' Unless argument 1 is "Farm Land", only the "-U" removal mode is accepted.
            If args(1) <> "Farm Land" Then
                If args(3) <> "-U" Then
                    MsgBox("AutoDLLoad Syntax error." + vbCr + vbCr + "Copyright © 2009 www.dltools.example ", MsgBoxStyle.Critical, "Invalid Parameters")
                    Me.Close()
                    End
                End If
            End If
            InstallApp = args(2)
            ' For "tool.dll", InStrRev returns 5, so the 4 characters "tool" are kept before the
            ' prefix is added.
            InstallKey = "GARNERIX" + InstallApp.Substring(0, InStrRev(InstallApp, ".") - 1) ' Strips the extension, uses the file name as the key

            ListBox1.Items.Add(InstallPath)
            ListBox1.Items.Add(InstallApp)
            ListBox1.Items.Add(InstallKey)
        End If

    End Sub


    Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        BuildACADList()
    End Sub

    Public Sub BuildACADList()
        DataGridView1.Rows.Clear()
        DataGridView1.Refresh()
        ' Clearing here also drops the argument entries that Main added.
        ListBox1.Items.Clear()
        Search(Path, SearchStr)
        If MyArgs(3) = "-U" Then
            DeleteRegistryKeys()
        Else
            CreateRegistryKeys()
        End If
        Me.Close()
    End Sub

    Public Sub Search(ByVal Path As String, ByVal SearchStr As String)

        ' If the key is missing, AppDataKey is Nothing and its first use throws; the empty Catch
        ' absorbs that, so a missing branch just adds no rows.
        Dim AppDataKey As RegistryKey = Registry.CurrentUser.OpenSubKey(Path, True)
        Dim ValueName, SubKeyName As String

        Try


            ' Get all the values
            For Each ValueName In AppDataKey.GetValueNames()
                ListBox1.Items.Add(ValueName & " = " & AppDataKey.GetValue(ValueName))
                cnt = cnt + 1
            Next ValueName

            ' Get the key. 
            If AppDataKey.SubKeyCount > 0 Then
                For Each SubKeyName In AppDataKey.GetSubKeyNames

                    If UCase(SubKeyName) Like SearchStr Then
                        ' sGridRow is shared across the recursion, so a version name set here
                        ' stays in place while its descendants are walked, and an Applications key
                        ' found below it is recorded with that version.
                        sGridRow(0) = SubKeyName
                    End If

                    If UCase(SubKeyName) Like UCase(SearchProductName) Then
                        sGridRow(1) = Path + SubKeyName
                        sGridRow(2) = InstallKey
                        ' Each row holds the version key name, the full Applications path and the
                        ' add-in key name.
                        DataGridView1.Rows.Add(sGridRow)
                        DataGridView1.Refresh()
                    End If

                    ListBox1.Items.Add("")
                    ListBox1.Items.Add(Path + SubKeyName)

                    ' The trailing backslash keeps the concatenated child paths valid at every
                    ' depth.
                    Search(Path + SubKeyName + "\", SearchStr)
                    cnt = cnt + 1
                Next

            End If
            AppDataKey.Close()


        Catch ex As Exception
        End Try

    End Sub

    Private Sub AutoDLLoad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetArgs()
        Me.Visible = False
        BuildACADList()
    End Sub

    Private Sub CreateRegistryKeys()

        Dim row As DataGridViewRow

        Dim Description As String = InstallApp + " from www.dltools.example"
        Dim LoadCtrls As Integer = 2
        Dim Managed As Integer = 1
        Dim Loader As String = InstallPath + InstallApp

        Dim ProductVersion, ApplicationPath, ApplicationKey As String
        Dim AppDataKey As RegistryKey

        For Each row In DataGridView1.Rows
            If (Not row.IsNewRow) Then
                ' Only the first three characters are compared, so "R18.0" and "R18.1" both test
                ' as "R18".
                ProductVersion = row.Cells(0).Value.ToString().Substring(0, 3)
                If IsVersionCorrect(ProductVersion) = True Then
                    ApplicationPath = row.Cells(1).Value
                    ApplicationKey = row.Cells(2).Value
                    AppDataKey = Registry.CurrentUser.OpenSubKey(ApplicationPath, True)
                    ' The subkey is created and closed first so that it exists before it is
                    ' reopened writable to set its values.
                    AppDataKey.CreateSubKey(ApplicationKey).Close()
                    AppDataKey.Close()

                    AppDataKey = Registry.CurrentUser.OpenSubKey(ApplicationPath + "\" + ApplicationKey, True)

                    AppDataKey.SetValue("DESCRIPTION", Description)
                    AppDataKey.SetValue("LOADCTRLS", LoadCtrls)
                    AppDataKey.SetValue("MANAGED", Managed)
                    AppDataKey.SetValue("LOADER", Loader)

                    AppDataKey.Close()
                End If
            End If
        Next row

    End Sub

    Private Sub DeleteRegistryKeys()

        'row is an element of the collection DataGridView.Rows.
        Dim row As Object
        Dim ProductVersion, ApplicationPath, ApplicationKey As String

        Dim AppDataKey As Microsoft.Win32.RegistryKey

        For Each row In DataGridView1.Rows()
            If row.IsNewRow = False Then
                'Convert the value of the Data Grid cell to a string
                ProductVersion = row.Cells(0).Value.ToString().Substring(0, 3)
                If IsVersionCorrect(ProductVersion) = True Then
                    ApplicationPath = row.Cells(1).Value
                    ApplicationKey = row.Cells(2).Value
                    AppDataKey = Registry.CurrentUser.OpenSubKey(ApplicationPath, True)
                    ' False makes a missing key a no-op rather than an error.
                    AppDataKey.DeleteSubKey(ApplicationKey, False)
                    AppDataKey.Close()
                End If

            End If
        Next row

    End Sub

    Private Function IsVersionCorrect(ByVal ACADVersionKey As String) As Boolean
        ' Check if ProductVersion exists in InstallVersions
        Dim i As Integer
        ' An empty list gives a UBound of -1, so the loop is skipped and False is returned.
        For i = 0 To UBound(InstallVersions)
            If UCase(ACADVersionKey) = UCase(InstallVersions(i)) Then
                Return True
            End If
        Next
        Return False
    End Function
End Class
