''' <summary>
''' Builds, for each current presentation source, a key-down event argument for the given key using
''' the primary keyboard device and a zero timestamp.
''' </summary>
Public Class SendKeyUtil
    Public Shared Sub SendKey(push As System.Windows.Input.Key)
        For Each currentSource As System.Windows.PresentationSource In System.Windows.PresentationSource.CurrentSources
            Dim args As New System.Windows.Input.KeyEventArgs(System.Windows.Input.Keyboard.PrimaryDevice, currentSource, 0, push)
            args.RoutedEvent = System.Windows.UIElement.KeyDownEvent
        Next
    End Sub

End Class
