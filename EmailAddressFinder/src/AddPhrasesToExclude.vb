''' <summary>
''' Asks for one word, phrase or part of a URL. Its own title and description are for a phrase; the
''' URL callers set theirs before showing it. OK and Cancel close it through their DialogResult.
''' </summary>
Public Class AddPhrasesToExclude
End Class
