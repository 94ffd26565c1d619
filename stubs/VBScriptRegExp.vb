''' <summary>
''' Stand-in for the VBScript.RegExp COM object, which this machine does not have. CreateObject
''' finds it by its ProgId. Only the members the program calls are here, and the work is done by
''' System.Text.RegularExpressions.
''' </summary>
<System.Runtime.InteropServices.ProgId("VBScript.RegExp")> _
Public Class VBScriptRegExp
    Public Property [Global] As Boolean
    Public Property Pattern As String

    ''' <summary>
    ''' Replaces the first match, or every match when Global is set.
    ''' </summary>
    Public Function Replace(ByVal source As String, ByVal replaceWith As String) As String
        Dim expression As New System.Text.RegularExpressions.Regex(Pattern)
        If [Global] Then Return expression.Replace(source, replaceWith)
        Return expression.Replace(source, replaceWith, 1)
    End Function
End Class
