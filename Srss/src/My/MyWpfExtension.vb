' Supplies the My namespace members for a WPF project: Computer, User and Log come from providers
' held by this module, Application casts the running WPF application to the project's Application
' type, and Windows exposes a MyWindows object with one default instance per window class. Each
' window property builds its window on first read through Create__Instance__, keeps it in a public
' field and returns that same object until the property is set to Nothing, after which the next
' read builds a new one. A per-thread table marks window types whose constructor is running, so a
' read of the same property from inside that constructor throws instead of recursing. The whole
' module is compiled only when _MyType is not "Empty".
#If _MyType <> "Empty" Then

Namespace My
    ''' <summary>
    ''' Module used to define the properties that are available in the My Namespace for WPF projects.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Module MyWpfExtension
        ''' <summary>
        ''' Each provider is built when the module initializes; Computer and User hand out their
        ''' objects only through GetInstance.
        ''' </summary>
        Private s_Computer As New ThreadSafeObjectProvider(Of Global.Microsoft.VisualBasic.Devices.Computer)
        Private s_User As New ThreadSafeObjectProvider(Of Global.Microsoft.VisualBasic.ApplicationServices.User)
        ' Created on first use, so that My.User and My.Computer do not load the window types.
        Private s_Windows As ThreadSafeObjectProvider(Of MyWindows)
        ''' <summary>
        ''' Log follows the same pattern as Computer and User, unlike s_Windows, which is created
        ''' only when first needed.
        ''' </summary>
        Private s_Log As New ThreadSafeObjectProvider(Of Global.Microsoft.VisualBasic.Logging.Log)

        ''' <summary>
        ''' Provides access to methods and events related to the application.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend ReadOnly Property Application() As Application
            Get
                ' CType yields Nothing when no application is running, and throws
                ' InvalidCastException if the running application is not the project's Application
                ' type.
                Return CType(Global.System.Windows.Application.Current, Application)
            End Get
        End Property

        ''' <summary>
        ''' Returns information about the host computer.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend ReadOnly Property Computer() As Global.Microsoft.VisualBasic.Devices.Computer
            Get
                Return s_Computer.GetInstance()
            End Get
        End Property
        ''' <summary>
        ''' Returns information for the current user.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend ReadOnly Property User() As Global.Microsoft.VisualBasic.ApplicationServices.User
            Get
                Return s_User.GetInstance()
            End Get
        End Property
        ''' <summary>
        ''' Returns application log object
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend ReadOnly Property Log() As Global.Microsoft.VisualBasic.Logging.Log
            Get
                Return s_Log.GetInstance()
            End Get
        End Property

        ''' <summary>
        ''' Provides access to the collection of windows defined in this project.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend ReadOnly Property Windows() As MyWindows
            <Global.System.Diagnostics.DebuggerHidden()> _
            Get
                ' The provider is created on the first read of Windows rather than at module
                ' start; every later read reuses it, so callers see the same MyWindows object and
                ' therefore the same stored window instances.
                If s_Windows Is Nothing Then s_Windows = New ThreadSafeObjectProvider(Of MyWindows)
                Return s_Windows.GetInstance()
            End Get
        End Property

        ''' <summary>
        ''' Provides strongly typed access to all Windows defined in this project.
        ''' </summary>
        <Global.System.Runtime.CompilerServices.CompilerGenerated()> _
        <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)> _
        Friend NotInheritable Class MyWindows

            ''' <summary>
            ''' The table exists once per thread and starts as Nothing on every thread, which is why
            ''' Create__Instance__ builds it on demand rather than through an initializer. Keys are
            ''' window types whose constructor is running on this thread; the values are unused.
            ''' </summary>
            <Global.System.ThreadStatic()> Private Shared s_WindowBeingCreated As Global.System.Collections.Hashtable

            ''' <summary>
            ''' Returns Instance unchanged when it is set, otherwise constructs a new T. For
            ''' example, on the first read of About, m_About is Nothing, so About is marked, New
            ''' About() runs, the mark is removed, and the getter stores the result; the second read
            ''' returns that stored window.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerHidden()> _
            Private Shared Function Create__Instance__(Of T As {New, Global.System.Windows.Window})(ByVal Instance As T) As T
                If Instance Is Nothing Then
                    If s_WindowBeingCreated IsNot Nothing Then
                        If s_WindowBeingCreated.ContainsKey(GetType(T)) Then
                            ' If the About constructor reads My.Windows.About, m_About is still
                            ' Nothing because the getter assigns it only after this call returns,
                            ' so without this check the getter would recurse until the stack
                            ' overflows.
                            Throw New Global.System.InvalidOperationException("The window cannot be accessed via My.Windows from the Window constructor.")
                        End If
                    Else
                        ' Created once per thread and then kept, emptied again as each
                        ' construction ends.
                        s_WindowBeingCreated = New Global.System.Collections.Hashtable
                    End If
                    ' The type is marked while the constructor runs, so any re-entry from that
                    ' constructor is caught by the check above, and unmarked once it has ended.
                    s_WindowBeingCreated.Add(GetType(T), Nothing)
                    Try
                        Return New T()
                    Finally
                        ' Runs even when the constructor throws, so a failed construction leaves
                        ' no mark and a later read can try again instead of hitting the re-entry
                        ' error.
                        s_WindowBeingCreated.Remove(GetType(T))
                    End Try
                Else
                    Return Instance
                End If
            End Function

            ''' <summary>
            ''' Only clears the caller's field through ByRef; the window itself is not closed or
            ''' disposed here, so a shown window stays open after its property is cleared.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerHidden()> _
            Private Sub Dispose__Instance__(Of T As Global.System.Windows.Window)(ByRef instance As T)
                instance = Nothing
            End Sub

            <Global.System.Diagnostics.DebuggerHidden()> _
            <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Public Sub New()
                MyBase.New()
            End Sub

            <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Public Overrides Function Equals(ByVal o As Object) As Boolean
                Return MyBase.Equals(o)
            End Function
            <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Public Overrides Function GetHashCode() As Integer
                Return MyBase.GetHashCode
            End Function
            ''' <summary>
            ''' Overloads hides Object.GetType for calls made through MyWindows; since the class is
            ''' NotInheritable, the returned type matches the runtime type.
            ''' </summary>
            <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Friend Overloads Function [GetType]() As Global.System.Type
                Return GetType(MyWindows)
            End Function
            <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Public Overrides Function ToString() As String
                Return MyBase.ToString
            End Function

            ''' <summary>
            ''' The getter creates the window on demand; the setter accepts only Nothing or the
            ''' current instance. Setting About to Nothing clears m_About, and the next read builds
            ''' a fresh window.
            ''' </summary>
            Public Property About() As About
                Get
                    Me.m_About = Create__Instance__(Of About)(Me.m_About)
                    Return Me.m_About
                End Get
                Set(ByVal value As About)
                    ' Assigning the stored instance, or Nothing when the field is already Nothing,
                    ' does nothing.
                    If value Is Me.m_About Then Return
                    If value IsNot Nothing Then
                        ' Any other window instance is refused, so the property never holds a
                        ' window it did not create.
                        Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    End If
                    Me.Dispose__Instance__(Me.m_About)
                End Set
            End Property
            ''' <summary>
            ''' A direct assignment to this public field skips the Nothing-only rule that the setter
            ''' enforces.
            ''' </summary>
            <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Public m_About As About

            ''' <summary>
            ''' Same create-on-read and clear-on-Nothing pattern as About, for LanguageSelect.
            ''' </summary>
            Public Property LanguageSelect() As LanguageSelect
                Get
                    Me.m_LanguageSelect = Create__Instance__(Of LanguageSelect)(Me.m_LanguageSelect)
                    Return Me.m_LanguageSelect
                End Get
                Set(ByVal value As LanguageSelect)
                    If value Is Me.m_LanguageSelect Then Return
                    If value IsNot Nothing Then
                        Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    End If
                    Me.Dispose__Instance__(Me.m_LanguageSelect)
                End Set
            End Property
            <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Public m_LanguageSelect As LanguageSelect

            ''' <summary>
            ''' Same pattern as About, for RssEdit; clearing it lets the next read construct a new
            ''' editor window.
            ''' </summary>
            Public Property RssEdit() As RssEdit
                Get
                    Me.m_RssEdit = Create__Instance__(Of RssEdit)(Me.m_RssEdit)
                    Return Me.m_RssEdit
                End Get
                Set(ByVal value As RssEdit)
                    If value Is Me.m_RssEdit Then Return
                    If value IsNot Nothing Then
                        Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    End If
                    Me.Dispose__Instance__(Me.m_RssEdit)
                End Set
            End Property
            <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Public m_RssEdit As RssEdit

            ''' <summary>
            ''' Same pattern as About, for Settings. This Settings is the window class in this
            ''' project, not a settings store.
            ''' </summary>
            Public Property Settings() As Settings
                Get
                    Me.m_Settings = Create__Instance__(Of Settings)(Me.m_Settings)
                    Return Me.m_Settings
                End Get
                Set(ByVal value As Settings)
                    If value Is Me.m_Settings Then Return
                    If value IsNot Nothing Then
                        Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    End If
                    Me.Dispose__Instance__(Me.m_Settings)
                End Set
            End Property
            <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Public m_Settings As Settings

            ''' <summary>
            ''' Same pattern as About, for SideBarWindow; repeated reads return one shared window
            ''' until it is cleared.
            ''' </summary>
            Public Property SideBarWindow() As SideBarWindow
                Get
                    Me.m_SideBarWindow = Create__Instance__(Of SideBarWindow)(Me.m_SideBarWindow)
                    Return Me.m_SideBarWindow
                End Get
                Set(ByVal value As SideBarWindow)
                    If value Is Me.m_SideBarWindow Then Return
                    If value IsNot Nothing Then
                        Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    End If
                    Me.Dispose__Instance__(Me.m_SideBarWindow)
                End Set
            End Property
            <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Public m_SideBarWindow As SideBarWindow

            ''' <summary>
            ''' Same pattern as About, for SideButton; a read from inside its own constructor throws
            ''' InvalidOperationException.
            ''' </summary>
            Public Property SideButton() As SideButton
                Get
                    Me.m_SideButton = Create__Instance__(Of SideButton)(Me.m_SideButton)
                    Return Me.m_SideButton
                End Get
                Set(ByVal value As SideButton)
                    If value Is Me.m_SideButton Then Return
                    If value IsNot Nothing Then
                        Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    End If
                    Me.Dispose__Instance__(Me.m_SideButton)
                End Set
            End Property
            <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Public m_SideButton As SideButton

            ''' <summary>
            ''' Same pattern as About, for StartUp; setting it to a different instance throws
            ''' ArgumentException.
            ''' </summary>
            Public Property StartUp() As StartUp
                Get
                    Me.m_StartUp = Create__Instance__(Of StartUp)(Me.m_StartUp)
                    Return Me.m_StartUp
                End Get
                Set(ByVal value As StartUp)
                    If value Is Me.m_StartUp Then Return
                    If value IsNot Nothing Then
                        Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    End If
                    Me.Dispose__Instance__(Me.m_StartUp)
                End Set
            End Property
            <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Public m_StartUp As StartUp

            ''' <summary>
            ''' Same pattern as About, for TextViewer; clearing it drops only the stored reference
            ''' and leaves an open window on screen.
            ''' </summary>
            Public Property TextViewer() As TextViewer
                Get
                    Me.m_TextViewer = Create__Instance__(Of TextViewer)(Me.m_TextViewer)
                    Return Me.m_TextViewer
                End Get
                Set(ByVal value As TextViewer)
                    If value Is Me.m_TextViewer Then Return
                    If value IsNot Nothing Then
                        Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    End If
                    Me.Dispose__Instance__(Me.m_TextViewer)
                End Set
            End Property
            ''' <summary>
            ''' Like the other backing fields, this one is hidden from the editor but stays public,
            ''' so it can be read without triggering construction.
            ''' </summary>
            <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Public m_TextViewer As TextViewer

        End Class
    End Module
End Namespace

#End If
