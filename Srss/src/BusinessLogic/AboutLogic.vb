Imports PelveNex.Util
Imports PelveNex.ViewModel
Imports Srss.Model.License
Imports Srss.ViewModel

Namespace BusinessLogic
''' <summary>
''' Logic for the About window: the program's name, version, copyright and licence, and the
''' components the program ships with their licences.
''' </summary>
Public Class AboutLogic
    Inherits PelveNex.BusinessLogic.AbstractBusinessLogic

    Private Const LICENSE_FOLDER As String = "License"
    Private _vm As AboutViewModel

    Public Overrides ReadOnly Property ViewModel As AbstractViewModel
        Get
            Return _vm
        End Get
    End Property

    Sub New(vm As AboutViewModel)
        Me._vm = vm
    End Sub

#Region "メニューに対応する処理"

    Public Sub Loaded(param As Object)
        With My.Application.Info
            _vm.ProductName = .ProductName
            _vm.ProductVersion = .Version.ToString()
            _vm.ProductCopyRight = .Copyright
        End With
        _vm.ProductLicense = XmlMessageUtil.GetMessageAsAid(My.Resources.AppResource.ThisAppLicense)
        ' The libraries the build ships beside Srss.exe, each with its licence text from the
        ' License folder beside it.
        Dim licenseText = Function(file As String) IO.File.ReadAllText(IO.Path.Combine(My.Application.Info.DirectoryPath, LICENSE_FOLDER, file))
        _vm.Components = New SoftwareLicenseCollection From {
            New SoftwareLicenseModel("System.Data.SQLite", "Public Domain", "Public Domain", licenseText("SQLite.txt")),
            New SoftwareLicenseModel("SQLitePCLRaw.lib.e_sqlite3", "Apache-2.0", "Copyright 2014-2024 SourceGear, LLC", licenseText("Apache-2.0.txt"))
        }
    End Sub

    ''' <summary>
    ''' param is the licence text of the chosen entry.
    ''' </summary>
    Public Sub VersionViewLicense(param As Object)
        RaiseShowWindowEvent(GetType(TextViewer), param, True)
    End Sub

    Public Sub GoJalvazaWeb(param As Object)
        Process.Start(My.Resources.AppResource.GeneralOnlineHelp)
    End Sub

    Public Sub Close(param As Object)
        RaiseCloseWindowEvent()
    End Sub

#End Region

End Class
End Namespace
