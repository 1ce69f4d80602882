''' <summary>
''' The program's settings, which dlgSettings edits and writes to an XML file with XmlSerializer, and
''' which the start reads for the UI language. A new object loads into the dialog as it is.
''' </summary>
Public Class AppSettings
    Public Property UseEmailAddressPhrases As Boolean
    Public Property EmailAddressPhraseList As New List(Of String)
    Public Property UseProxyServer As Boolean
    Public Property ProxyServerName As String = ""
    Public Property ProxyServerPort As Integer
    Public Property ProxySertverUserName As String = ""
    ''' <summary>Encrypted with the SettingsPasswordPass application setting.</summary>
    Public Property ProxySertverPassword As String = ""
    Public Property ProxyServerConnectionTimeOut As Integer
    Public Property EnableWebPageVisitCustomDelayInSec As Boolean
    Public Property WebPageVisitCustomDelayInSec As Integer
    Public Property MaxThreads As Integer = 1
    Public Property MaxinumURLToFound As Integer = 1
    Public Property MaximunMinutes As Integer
    Public Property UseURLFilter As Boolean
    ''' <summary>True: only URLs holding a word of ContainOnlyURLList; False: no URL holding a word of DoNotContainURLList.</summary>
    Public Property UseContainOnlyURL As Boolean
    Public Property ContainOnlyURLList As New List(Of String)
    Public Property DoNotContainURLList As New List(Of String)
    Public Property AutoSave As Boolean
    ''' <summary>The position of the chosen item among the dialog's six save frequencies.</summary>
    Public Property AutoSaveFreqency As Integer
    Public Property CombinePlusSign As Boolean
    Public Property Translate64Bits As Boolean
    Public Property HTMLSourceListToReplacesList As HTMLSourceToReplace() = New HTMLSourceToReplace() {}
    Public Property ProgramUILanguage As String

    Public Sub ClearHtmlToReplace()
        HTMLSourceListToReplacesList = New HTMLSourceToReplace() {}
    End Sub

    Public Sub AddHTMlToReplaceBY(ByVal item As HTMLSourceToReplace)
        Dim list As HTMLSourceToReplace() = HTMLSourceListToReplacesList
        Array.Resize(list, list.Length + 1)
        list(list.Length - 1) = item
        HTMLSourceListToReplacesList = list
    End Sub
End Class
