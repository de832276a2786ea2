' Returns the full text of a resource embedded in the running assembly under the
' "BibleSpeedSearcher." prefix. It returns an empty string if the resource is missing or reading
' fails.
Imports System.IO
Imports System.Reflection

Public Class ResourceReader
    Public Function LoadTxt(ByVal Name As String) As String
        Try
            Dim ass As Assembly = Assembly.GetExecutingAssembly
            Dim stm As Stream = ass.GetManifestResourceStream("BibleSpeedSearcher" & "." & Name)
            Dim sr As StreamReader = New StreamReader(stm)
            Dim Text As String = sr.ReadToEnd
            sr.Close()
            Return Text
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Class
