''' <summary>
''' Runs rptMT0407 as its caller does: rows as DataSource, Run, then the Document's pages.
''' </summary>
Public Class rptMT0407Tests

    Private Const HEADER As String = "伝票番号" & vbTab & "振替日" & vbTab & " 担当者コード ： 担当者名" & vbTab & "担当者" & vbTab & "     振替元 ： 店舗名" & vbTab & "0007" & vbTab & "2026/12/01" & vbTab & "本店" & vbTab & "0101" & vbTab & "1001" & vbTab & "振替区分" & vbTab & "1" & vbTab & "振替元" & vbTab & "山田" & vbTab & "頁" & vbTab & "行" & vbTab & "商品名 / 部門名" & vbTab & "数量" & vbTab & "原単価" & vbTab & "原価金額" & vbTab & "売単価" & vbTab & "売価金額" & vbTab & "備考" & vbTab & "商品コード"

    ''' <summary>
    ''' AddSlip passes its values by position in this column order: the ten text columns, then
    ''' DDATE, then the five Decimal amounts that the totals add up.
    ''' </summary>
    Private Shared Function NewSlips() As DataTable
        Dim dtb As New DataTable
        For Each strName In "KUBN TENPO TENPO_NM FRKUBN DENP TANTO TANTO_NM JAN JAN_NM MEMO".Split(" "c)
            dtb.Columns.Add(strName)
        Next
        dtb.Columns.Add("DDATE", GetType(Date))
        For Each strName In "KOSU DKIN DKEI UKIN UKEI".Split(" "c)
            dtb.Columns.Add(strName, GetType(Decimal))
        Next
        Return dtb
    End Function

    ''' <summary>Adds intCount rows to slip strDENP; row n has JAN "JAN{n}", a quantity of n and prices of 100 and 150.</summary>
    Private Shared Sub AddSlip(dtb As DataTable, strDENP As String, intCount As Integer, Optional strKUBN As String = "11", Optional strFRKUBN As String = "1")
        ' Row n gets quantity n, cost 100 × n and sales 150 × n. A slip of 2 rows therefore totals
        ' 300, 450 and 3, and one of 3 rows totals 600, 900 and 6.
        For intRow = 1 To intCount
            ' MEMO is given Nothing, so the column holds DBNull, its text box gets no text, and it
            ' drops out of the printed line.
            dtb.Rows.Add(strKUBN, "0101", "本店", strFRKUBN, strDENP, "0007", "山田", "JAN" & intRow, "品" & intRow, Nothing,
                         #12/1/2026#, intRow, 100, 100 * intRow, 150, 150 * intRow)
        Next
    End Sub

    ''' <summary>
    ''' This follows the caller's steps. Run lays the rows out twice, and the second pass is the one
    ''' whose pages are returned.
    ''' </summary>
    Private Shared Function Print(dtb As DataTable) As List(Of Page)
        Dim rpt As New rptMT0407
        rpt.DataSource = dtb
        rpt.Run()
        Return rpt.Document.Pages
    End Function

    <Fact>
    Public Sub OpenReport_BindsEveryControlOfTheLayout()
        Dim dtb = NewSlips()
        AddSlip(dtb, "1001", 1)
        Dim page = Print(dtb).Single()

        Assert.Equal(HEADER, page.Lines(1))
        Assert.Equal(String.Join(vbTab, "1", "品1", "100", "JAN1", "1", "100", "150", "150"), page.Lines(2))
    End Sub

    <Fact>
    Public Sub PrintSlips_EachSlipOnItsOwnPageWithItsSums()
        Dim dtb = NewSlips()
        AddSlip(dtb, "1001", 2)
        AddSlip(dtb, "1002", 3)
        ' Each slip starts its own page. Page 0 holds the page header, the slip header, 2 details
        ' and the total line, which makes 5 lines.
        Dim pages = Print(dtb)

        Assert.Equal(2, pages.Count)
        For Each page In pages
            ' The print time changes from run to run, so only its shape is matched.
            Assert.Matches("^印字日時 : \d{4}年\d\d月\d\d日 \d\d:\d\d:\d\d\t振替伝票$", page.Lines(0))
        Next
        Assert.Equal(HEADER, pages(0).Lines(1))
        Assert.Equal(HEADER.Replace("1001", "1002"), pages(1).Lines(1))
        Assert.Equal(5, pages(0).Lines.Count)
        Assert.Equal(String.Join(vbTab, "合計", "原価金額", "売価金額", "300", "450", "3"), pages(0).Lines(4))
        Assert.Equal(6, pages(1).Lines.Count)
        Assert.StartsWith("3" & vbTab & "品3", pages(1).Lines(4))
        Assert.Equal(String.Join(vbTab, "合計", "原価金額", "売価金額", "600", "900", "6"), pages(1).Lines(5))
    End Sub

    ''' <summary>A slip of 15 rows, then one of a single row.</summary>
    Private Shared Function PrintLongSlip() As List(Of Page)
        Dim dtb = NewSlips()
        ' With 15 rows, page 0 takes the page header, the slip header and 14 details (16 lines).
        ' Row 15 and the total move to page 1 under a repeated slip header, and slip 1002 fills
        ' page 2.
        AddSlip(dtb, "1001", 15)
        AddSlip(dtb, "1002", 1)
        Return Print(dtb)
    End Function

    <Fact>
    Public Sub LineNumbers_FourteenLinesAPageNumberedOnWithinTheSlip()
        Dim pages = PrintLongSlip()

        Assert.Equal(3, pages.Count)
        Assert.Equal(16, pages(0).Lines.Count)
        For intLine = 1 To 14
            Assert.StartsWith(intLine & vbTab & "品" & intLine & vbTab, pages(0).Lines(intLine + 1))
        Next
        Assert.Contains(vbTab & "1001" & vbTab, pages(1).Lines(1))
        Assert.StartsWith("15" & vbTab & "品15" & vbTab, pages(1).Lines(2))
        Assert.StartsWith("合計", pages(1).Lines(3))
        Assert.Contains(vbTab & "1002" & vbTab, pages(2).Lines(1))
        Assert.StartsWith("1" & vbTab & "品1" & vbTab, pages(2).Lines(2))
    End Sub

    <Fact>
    Public Sub PageNumbers_OnlyOnASlipOfSeveralPages()
        Dim pages = PrintLongSlip()

        ' txtPageTotal, txtPageNum and lblHifun stand in this order in the layout.
        Assert.Contains("頁" & vbTab & "2" & vbTab & "1" & vbTab & "-" & vbTab & "行", pages(0).Lines(1))
        Assert.Contains("頁" & vbTab & "2" & vbTab & "2" & vbTab & "-" & vbTab & "行", pages(1).Lines(1))
        Assert.Contains("頁" & vbTab & "行", pages(2).Lines(1))
    End Sub

    <Fact>
    Public Sub TransferKindName_FromTheTableOfTheSlipsKind()
        ' The kind tables are module-wide state, so they are restored in Finally to keep other
        ' tests unaffected.
        Dim dtbSaved11 = gdtbSNAME_11, dtbSaved12 = gdtbSNAME_12
        Try
            gdtbSNAME_11 = New DataTable
            ' The code column is Integer because the lookup compares CInt of the first column with
            ' the code.
            gdtbSNAME_11.Columns.Add("CODE", GetType(Integer))
            gdtbSNAME_11.Columns.Add("NAME")
            ' Clone copies only the columns, so the two tables can hold different names for the
            ' same code.
            gdtbSNAME_12 = gdtbSNAME_11.Clone()
            gdtbSNAME_11.Rows.Add(1, "廃棄")
            gdtbSNAME_12.Rows.Add(1, "店間移動")
            Dim dtb = NewSlips()
            AddSlip(dtb, "1001", 1, "11")
            AddSlip(dtb, "1002", 1, "12")
            ' FRKUBN 9 has no row in either table, so only the code prints. An empty FRKUBN prints
            ' neither a code nor a name.
            AddSlip(dtb, "1003", 1, "12", "9")
            AddSlip(dtb, "1004", 1, "12", "")
            Dim pages = Print(dtb)

            Assert.Contains("振替区分" & vbTab & "廃棄" & vbTab & "1" & vbTab, pages(0).Lines(1))
            Assert.Contains("振替区分" & vbTab & "店間移動" & vbTab & "1" & vbTab, pages(1).Lines(1))
            Assert.Contains("振替区分" & vbTab & "9" & vbTab, pages(2).Lines(1))
            Assert.Contains("振替区分" & vbTab & "振替元" & vbTab, pages(3).Lines(1))
        Finally
            gdtbSNAME_11 = dtbSaved11
            gdtbSNAME_12 = dtbSaved12
        End Try
    End Sub

    <Fact>
    Public Sub CaptionsAndQuantityFormat_FollowTheSharedValues()
        Dim strSaved = gstrMsg店舗未登録
        Try
            gstrMsg店舗未登録 = "倉庫 未登録"
            ' Setting this flag prints quantities with two decimals. Finally puts it back to
            ' False, the module's initial value.
            gbln数量小数桁 = True
            Dim dtb = NewSlips()
            AddSlip(dtb, "1001", 2)
            Dim page = Print(dtb).Single()

            Assert.Equal(HEADER.Replace("店舗名", "倉庫名"), page.Lines(1))
            ' The total quantity 1 + 2 = 3 is also printed as 3.00.
            Assert.Equal(String.Join(vbTab, "2", "品2", "100", "JAN2", "2.00", "200", "150", "300"), page.Lines(3))
            Assert.EndsWith(vbTab & "3.00", page.Lines(4))
        Finally
            gstrMsg店舗未登録 = strSaved
            gbln数量小数桁 = False
        End Try
    End Sub

End Class
