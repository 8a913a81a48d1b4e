' Stand-in for the Windows Script Host "WScript.Network" object, which RTF_module.PrintRTFAsPDF
' makes with CreateObject to switch the default printer around a PDF print. Mono's CreateObject
' finds this class by its ProgId in the assemblies beside the exe. A printer is a device: plain
' stand-in, the default printer stays as it is.
<ProgId("WScript.Network")>
Public Class Network

    Public Sub SetDefaultPrinter(ByVal Printer As String)
    End Sub

End Class
