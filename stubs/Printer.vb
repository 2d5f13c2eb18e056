' Stand-in for the printer, which is not to be had here: each printed page's text is written to
' standard output, page by page.
Public Class PrinterStandIn

    Public Shared Sub PrintPage(ByVal intPage As Integer, ByVal lines As IEnumerable(Of String))
        Console.WriteLine("=== Page " & intPage & " ===")
        For Each strLine In lines
            Console.WriteLine(strLine)
        Next
        Console.Out.Flush()
    End Sub
End Class
