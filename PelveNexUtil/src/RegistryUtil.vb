' Checks for the Visual C++ 2013 x86 runtime and manages file associations under
' HKEY_CLASSES_ROOT. Registration points an extension key at a file type named from a product name
' plus ".0", and gives that file type a description, an open command and a default icon.
' RegistExtention, RemoveFileType and ExistFileType derive that name through GetFileType, so they
' must receive the same product information. ExistExtention instead compares against the running
' application's own product name. Removal deletes the extension and file type trees in separate
' calls, and Refresh tells the shell that associations changed.
Imports System.Runtime.InteropServices

Public Class RegistryUtil
    Private Const VC2013_86_KEY = "SOFTWARE\Microsoft\VisualStudio\12.0\VC\Runtimes\x86"

    ''' <summary>
    ''' Visual C++ 2013 32ビットの再頒布可能パッケージがインストールされているか判定する
    ''' </summary>
    ''' <returns>True:インストール済み、False:未インストール</returns>
    Public Shared Function IsInstalledVc2013X86Runtime() As Boolean
        ' Only a present key holding an Installed value of exactly 1 returns True; a missing key
        ' or missing value returns False.
        Using localMachine = Microsoft.Win32.Registry.LocalMachine
            Using key = localMachine.OpenSubKey(VC2013_86_KEY)
                If key IsNot Nothing Then
                    ' GetValue yields Nothing for a missing value, giving an empty Integer?. A
                    ' value stored as a non-integer registry type makes DirectCast throw instead
                    ' of returning False.
                    Dim value As Integer? = DirectCast(key.GetValue("Installed", Nothing), Integer?)
                    If value.HasValue Then
                        If value = 1 Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Writes five keys, each created or reopened by CreateSubKey, so a repeat call overwrites the
    ''' default values. For product "App", extension ".abc" and startProcessName "run.exe", with the
    ''' running program in C:\Tool, the keys are set as follows: .abc gets "App.0"; App.0 gets the
    ''' description; App.0\shell\open gets an empty string; its command subkey gets
    ''' "C:\Tool\run.exe" "%1"; and App.0\DefaultIcon gets C:\Tool\run.exe,1.
    ''' </summary>
    Public Shared Sub RegistExtention(extension As String, startProcessName As String, description As String, product As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo)
        '起動する実行ファイルのフルパス名
        Dim openPath As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(System.Diagnostics.Process.GetCurrentProcess().MainModule.FileName), startProcessName)

        '起動する実行ファイルに渡されるコマンドライン
        Dim openArgs As String = """" & openPath & """ ""%1"""

        'ファイルタイプ
        Dim fileType As String = GetFileType(product)

        'ファイルタイプの動詞
        'コンテキストメニューに表示される
        '好きな動詞を設定すると良い
        Dim verb As String = "open"

        'コンテントタイプ
        Dim contentType As String = String.Empty

        'IconPathとIconIndexは必要ない場合は""にする
        Dim IconPath As String = openPath
        ' The index is a zero-based position among the executable's icons, so 1 picks its second
        ' icon.
        Dim IconIndex As Integer = 1

        With Microsoft.Win32.Registry.ClassesRoot
            '拡張子に関連付け
            Using regKey = .CreateSubKey(extension)
                regKey.SetValue(String.Empty, fileType)
                regKey.Close()
            End Using

            'ファイルタイプの属性
            Using regKey = .CreateSubKey(fileType)
                regKey.SetValue(String.Empty, description)
                regKey.Close()
            End Using

            '動詞の設定
            Using regKey = .CreateSubKey(fileType & "\shell\" & verb)
                regKey.SetValue(String.Empty, contentType)
                regKey.Close()
            End Using

            'コマンドラインを関連付ける
            Using regKey = .CreateSubKey(fileType & "\shell\" & verb & "\command")
                ' Both the path and %1 are quoted so that paths with spaces reach the program as
                ' single arguments; the shell substitutes the opened file for %1.
                regKey.SetValue(String.Empty, openArgs)
                regKey.Close()
            End Using

            'デフォルトアイコンの設定
            Using regKey = .CreateSubKey(fileType & "\DefaultIcon")
                regKey.SetValue(String.Empty, IconPath & "," & IconIndex.ToString())
                regKey.Close()
            End Using
        End With
    End Sub
    Public Shared Sub RemoveExtention(extension As String, product As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo)
        With Microsoft.Win32.Registry.ClassesRoot
            ' DeleteSubKeyTree throws when the key does not exist, so callers should confirm the
            ' key is present first.
            .DeleteSubKeyTree(extension)
            .Close()
        End With
    End Sub
    Public Shared Sub RemoveFileType(product As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo)
        Dim fileType As String = GetFileType(product)

        With Microsoft.Win32.Registry.ClassesRoot
            ' This call also throws for a missing key; ExistFileType tests the same name and can
            ' guard it.
            .DeleteSubKeyTree(fileType)
            .Close()
        End With
    End Sub
    Public Shared Function ExistExtention(extension As String) As Boolean
        Dim rtn As Boolean
        Using regKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(extension)
            If regKey IsNot Nothing Then
                Dim fileType = CStr(regKey.GetValue(String.Empty))
                ' True only when the extension's default value is exactly this application's file
                ' type name, compared case-sensitively. A missing default value gives Nothing and
                ' therefore False.
                If (My.Application.Info.ProductName & ".0").Equals(fileType) Then
                    rtn = True
                Else
                    rtn = False
                End If
            Else
                rtn = False
            End If
        End Using

        Return rtn
    End Function
    Public Shared Function ExistFileType(product As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo) As Boolean
        Dim fileType As String = GetFileType(product)
        Dim rtn As Boolean
        Using regKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(fileType)
            ' Any existing key counts, whatever values it holds.
            rtn = Not IsNothing(regKey)
        End Using
        Return rtn
    End Function
    Private Shared Function GetFileType(product As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo) As String
        ' Product "App" gives "App.0", the name RegistExtention writes as the extension's default
        ' value.
        Return product.ProductName & ".0"
    End Function

    'レジストリをアレコレーしたら必ず呼び出すこと。
    'レジストリの変更を通知する
    Public Shared Sub Refresh()
        '.NETアプリケーションの場合
        SHChangeNotify(
            HChangeNotifyEventID.SHCNE_ASSOCCHANGED,
            HChangeNotifyFlags.SHCNF_IDLIST Or
            HChangeNotifyFlags.SHCNF_FLUSHNOWAIT Or
            HChangeNotifyFlags.SHCNF_NOTIFYRECURSIVE,
            IntPtr.Zero, IntPtr.Zero)
    End Sub

#Region "プライベート関数"
    ''' <summary>
    ''' Declared as a Sub because the shell function returns nothing; the enums below supply its
    ''' event and flag arguments.
    ''' </summary>
    <DllImport("shell32.dll")>
    Private Shared Sub SHChangeNotify(
    ByVal wEventID As HChangeNotifyEventID,
    ByVal uFlags As HChangeNotifyFlags,
    ByVal dwItem1 As IntPtr, ByVal dwItem2 As IntPtr)
    End Sub
#End Region

#Region "列挙体"
    '関連付けの変更を通知するイベント
    <Flags()>
    Public Enum HChangeNotifyEventID
        SHCNE_ALLEVENTS = &H7FFFFFFF
        SHCNE_ASSOCCHANGED = &H8000000
        SHCNE_ATTRIBUTES = &H800
        SHCNE_CREATE = 2
        SHCNE_DELETE = 4
        SHCNE_DRIVEADD = &H100
        SHCNE_DRIVEADDGUI = &H10000
        SHCNE_DRIVEREMOVED = &H80
        SHCNE_EXTENDED_EVENT = &H4000000
        SHCNE_FREESPACE = &H40000
        SHCNE_MEDIAINSERTED = &H20
        SHCNE_MEDIAREMOVED = &H40
        SHCNE_MKDIR = 8
        SHCNE_NETSHARE = &H200
        SHCNE_NETUNSHARE = &H400
        SHCNE_RENAMEFOLDER = &H20000
        SHCNE_RENAMEITEM = 1
        SHCNE_RMDIR = &H10
        SHCNE_SERVERDISCONNECT = &H4000
        SHCNE_UPDATEDIR = &H1000
        SHCNE_UPDATEIMAGE = &H8000
        SHCNE_GLOBALEVENTS = &HC0581E0
    End Enum

    '関連付けの種類
    <Flags()>
    Public Enum HChangeNotifyFlags
        SHCNF_DWORD = 3
        SHCNF_IDLIST = 0
        SHCNF_PATHA = 1
        SHCNF_PATHW = 5
        SHCNF_PRINTERA = 2
        SHCNF_PRINTERW = 6
        SHCNF_FLUSH = &H1000
        SHCNF_FLUSHNOWAIT = &H2000
        SHCNF_NOTIFYRECURSIVE = &H10000
    End Enum
#End Region

End Class
