' Restores a window's size from a named application setting when the window loads, and stores the
' size back whenever it changes in the normal state, so maximized or minimized sizes are never
' saved. The named setting must exist and hold a System.Windows.Size. The WithEvents assignment in
' the constructor wires both handlers.
Imports System.Windows
Imports System.Windows.Controls

Public Class WindowSizeUtil
    Private _settingName As String
    Private WithEvents _window As Window

    Public Sub New(window As Window, name As String)
        _window = window
        _settingName = name
    End Sub

    Private Sub _window_Loaded(sender As Object, e As RoutedEventArgs) Handles _window.Loaded
        Dim windowSize As System.Windows.Size = My.Settings(_settingName)
        With _window
            .Height = windowSize.Height
            .Width = windowSize.Width
        End With
    End Sub

    Private Sub _window_SizeChanged(sender As Object, e As System.Windows.SizeChangedEventArgs) Handles _window.SizeChanged
        If _window.WindowState = WindowState.Normal Then
            With _window
                Dim windowSize As New System.Windows.Size(.Width, .Height)
                My.Settings(_settingName) = windowSize
            End With
        End If
    End Sub

End Class
