' Stand-in for KGBcodec.dll, the converter library that can't be had here. It converts nothing
' and writes no file: it keeps the chosen output types and prints one line for each file handed on.
Public Class baron
    Private Shared sTypes As String = ""                ' output types chosen by the frontend

    Public Shared Function fMyVersion() As String
        Dim dCompiled As Date
        dCompiled = System.IO.File.GetLastWriteTime(GetType(baron).Assembly.Location)
        fMyVersion = "KGBcodec stand-in, compiled " & dCompiled.ToString("s", System.Globalization.CultureInfo.CreateSpecificCulture("en-US"))
    End Function

    Public Shared Function fKGBSendTypesToConvert(sT As String) As String
        sTypes = sT
        fKGBSendTypesToConvert = sTypes
    End Function

    Public Shared Function fKGBdealConvert(sIn As String) As String
        fKGBdealConvert = "KGBcodec stand-in: " & sIn & " -> " & sTypes
        Console.WriteLine(fKGBdealConvert)
    End Function
End Class
