''' <summary>
''' One find-and-replace rule for a page's HTML source: the rule is applied only while it is active.
''' </summary>
Public Class HTMLSourceToReplace
    Public Property TheHtmlSource As String
    Public Property ReplaceHTMLBy As String
    Public Property ItemIsActive As Boolean

    Public Sub New()
    End Sub

    Public Sub New(ByVal htmlSource As String, ByVal replaceBy As String, ByVal isActive As Boolean)
        TheHtmlSource = htmlSource
        ReplaceHTMLBy = replaceBy
        ItemIsActive = isActive
    End Sub
End Class
