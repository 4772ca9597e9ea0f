''' <summary>
''' Does the calling program's part: prints the slips of an XML data file page by page.
''' Usage: Example.exe FILE [decimals]
''' </summary>
Module Program

    Sub Main(ByVal args() As String)
        Dim dsData As New DataSet
        dsData.ReadXml(args(0))
        gdtbSNAME_11 = dsData.Tables("SNAME_11")
        gdtbSNAME_12 = dsData.Tables("SNAME_12")
        gbln数量小数桁 = args.Length > 1 AndAlso args(1) = "decimals"

        Dim rpt As New rptMT0407
        rpt.DataSource = dsData.Tables("MT0407")
        rpt.Run()

        For intPage = 1 To rpt.Document.Pages.Count
            Console.WriteLine("--- page " & intPage)
            For Each strLine In rpt.Document.Pages(intPage - 1).Lines
                Console.WriteLine(strLine)
            Next
        Next
    End Sub

End Module
