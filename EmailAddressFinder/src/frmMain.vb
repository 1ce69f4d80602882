''' <summary>
''' The main window: it loads the settings that dlgSettings wrote, closes the splash screen when it
''' is shown, and opens the settings dialog on the same settings object each time.
''' </summary>
Public Class frmMain
    ''' <summary>The trial/demo edition: nothing in the program holds another one.</summary>
    Private Const EMAILADDRESSFINDER_TRIALDEMO As Integer = 0
    Private mySetting As AppSettings

    Public Sub New(ByVal args As String)
        MyBase.New()
        InitializeComponent()
        Dim fileName As String = Application.UserAppDataPath & "\..\" & "EmailAddressFinderSettings.xml"
        If System.IO.File.Exists(fileName) Then
            Using reader As New System.IO.StreamReader(fileName)
                mySetting = CType(New Xml.Serialization.XmlSerializer(GetType(AppSettings)).Deserialize(reader), AppSettings)
            End Using
        Else
            mySetting = New AppSettings
        End If
    End Sub

    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        SplashScreen.AutoSplashScreen.CloseForm()
    End Sub

    Private Sub btnSettings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSettings.Click
        Using dlg As New dlgSettings(mySetting, EMAILADDRESSFINDER_TRIALDEMO)
            dlg.ShowDialog(Me)
        End Using
    End Sub
End Class
