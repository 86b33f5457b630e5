' Stand-in for the Debenu PDF Library ActiveX 13.12, a licensed library that is not available
' here. It holds only the members that Ottimizza calls. No unlock key is valid: UnlockKey always
' refuses, and the locked library loads, changes and saves nothing, so every call returns 0.
Public Class PDFLibrary

    Public Function UnlockKey(ByVal licenseKey As String) As Integer
        Return 0
    End Function

    Public Function LoadFromFile(ByVal fileName As String, ByVal password As String) As Integer
        Return 0
    End Function

    Public Function SetInformation(ByVal key As Integer, ByVal newValue As String) As Integer
        Return 0
    End Function

    Public Function SaveToFile(ByVal fileName As String) As Integer
        Return 0
    End Function

    Public Function SelectedDocument() As Integer
        Return 0
    End Function

    Public Function RemoveDocument(ByVal documentId As Integer) As Integer
        Return 0
    End Function
End Class
