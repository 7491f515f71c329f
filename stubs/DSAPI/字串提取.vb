' Stand-in for the third-party DSAPI library: only the member that adbportoccupy calls, written
' from its callers.
Namespace DSAPI
    Public Class 字串提取
        ''' <summary>The text between the first `before` and the next `after` behind it, or
        ''' `notFound` when either marker is missing.</summary>
        Public Shared Function 提取中间文本(text As String, before As String, after As String, notFound As String, ignoreCase As Boolean) As String
            Dim comparison = If(ignoreCase, StringComparison.OrdinalIgnoreCase, StringComparison.Ordinal)
            Dim start = text.IndexOf(before, comparison)
            If start < 0 Then Return notFound
            start += before.Length
            Dim [end] = text.IndexOf(after, start, comparison)
            If [end] < 0 Then Return notFound
            Return text.Substring(start, [end] - start)
        End Function
    End Class
End Namespace
