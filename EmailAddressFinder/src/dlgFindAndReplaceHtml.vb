''' <summary>
''' Edits one find-and-replace rule for the HTML source: the text to find, the text that replaces
''' it, and whether the rule is active. The caller reads the three controls after OK.
''' </summary>
Public Class dlgFindAndReplaceHtml
    Public Sub New(ByVal isActive As Boolean, ByVal htmlSource As String, ByVal htmlReplaceBy As String)
        MyBase.New()
        InitializeComponent()
        checkEditActive.Checked = isActive
        memoEditHtmlToReplace.Text = htmlSource
        memoEditReplaceBy.Text = htmlReplaceBy
    End Sub
End Class
