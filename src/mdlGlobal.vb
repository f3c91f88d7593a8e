' Holds shared Access and DAO references, plus a helper that cleans control characters from text.
Imports Microsoft.Office.Interop.Access
Imports dao
Imports adodb

Module mdlGlobal

    Public objAccess As Microsoft.Office.Interop.Access.Application
    Public db As dao.Database

    Public Function FullTrim(ByVal Text As String) As String
        Dim i As Integer
        For i = 1 To Len(Text)
            ' A tab (code 9) becomes a space before trimming, so "a<tab>b " returns "a b".
            If Asc(Mid(Text, i, 1)) < 32 Then
                Mid(Text, i, 1) = " "
            End If
        Next i
        FullTrim = Trim(Text)
    End Function

End Module
