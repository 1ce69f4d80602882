' Each property looks up one string by its key through a single shared ResourceManager, which is
' created on the first read and reused for every later one. Lookups follow the current thread's UI
' culture and fall back to the neutral resources when that culture has no entry for the key.
Namespace Properties
    ''' <summary>
    ''' The program's texts, read from Resources.resx: the URL word dialog's title and descriptions,
    ''' the upgrade address, and the unhandled-error messages that the start shows.
    ''' </summary>
    Public Class Resources
        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    ' The base name must match the embedded resource's full name. If it does not,
                    ' the first GetString throws MissingManifestResourceException instead of
                    ' returning a text.
                    resourceMan = New Global.System.Resources.ResourceManager("EmailAddressFinder.Properties.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Public Shared ReadOnly Property AddURLWordWinTitle() As String
            Get
                ' A key that is absent from the resources gives Nothing rather than an error, so a
                ' caller would show an empty text.
                Return ResourceManager.GetString("AddURLWordWinTitle")
            End Get
        End Property

        Public Shared ReadOnly Property AddURLWordWinInclude() As String
            Get
                Return ResourceManager.GetString("AddURLWordWinInclude")
            End Get
        End Property

        Public Shared ReadOnly Property AddURLWordWinNotInclude() As String
            Get
                Return ResourceManager.GetString("AddURLWordWinNotInclude")
            End Get
        End Property

        Public Shared ReadOnly Property ApplicationBuyNow() As String
            Get
                Return ResourceManager.GetString("ApplicationBuyNow")
            End Get
        End Property

        Public Shared ReadOnly Property AppUnhnadleError() As String
            Get
                ' The key passed here must keep exactly the spelling of its resx entry; renaming
                ' the property alone is harmless.
                Return ResourceManager.GetString("AppUnhnadleError")
            End Get
        End Property

        Public Shared ReadOnly Property AppWillRestart() As String
            Get
                Return ResourceManager.GetString("AppWillRestart")
            End Get
        End Property

        Public Shared ReadOnly Property AppWillShutDown() As String
            Get
                Return ResourceManager.GetString("AppWillShutDown")
            End Get
        End Property
    End Class
End Namespace
