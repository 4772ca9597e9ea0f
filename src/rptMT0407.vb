' Prints transfer slips with ActiveReports, nesting five groups (KUBN, TENPO, FRKUBN, DDATE, DENP)
' and starting each DENP slip on a new page. DataInitialize sets up the groups and page counters,
' and it builds header captions from global messages. Two counters share state between events.
' Detail_Format numbers the lines within the slip and forces a page break after every 14 lines.
' The GroupHeader5 and GroupFooter5 AfterPrint handlers reset those counters at page and slip
' boundaries.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports System.Data.OracleClient

Public Class rptMT0407

    ''' <summary>
    ''' Detail lines printed on the current page, counted from 0. Detail_Format resets it on each
    ''' forced break, and the slip header resets it on every page.
    ''' </summary>
    Private mintLineCnt As Integer = 0
    ''' <summary>
    ''' Line number within the current slip, printed in txtLINE. Only the slip footer resets it.
    ''' </summary>
    Private mintLineGyo As Integer = 0

    Public Sub New()
        MyBase.New()
        InitializeReport()
    End Sub

    Private Sub rptMT0407_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        With GroupHeader1
            .DataField = "KUBN"
            .KeepTogether = True
            .GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.All
            .NewPage = DataDynamics.ActiveReports.NewPage.None
            .RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.All
        End With

        With GroupHeader2
            .DataField = "TENPO"
            .KeepTogether = True
            .GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.All
            .NewPage = DataDynamics.ActiveReports.NewPage.None
            .RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.All
        End With

        With GroupHeader3
            .DataField = "FRKUBN"
            .KeepTogether = True
            .GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.All
            .NewPage = DataDynamics.ActiveReports.NewPage.None
            .RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.All
        End With

        With GroupHeader4
            .DataField = "DDATE"
            .KeepTogether = True
            .GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.All
            .NewPage = DataDynamics.ActiveReports.NewPage.None
            .RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.OnPageIncludeNoDetail
        End With

        ' Each slip (DENP) always starts on a fresh page. It may also split across pages, because
        ' KeepTogether is False here.
        With GroupHeader5
            .DataField = "DENP"
            .KeepTogether = False
            .GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.All
            .NewPage = DataDynamics.ActiveReports.NewPage.Before
            .RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.OnPageIncludeNoDetail
        End With

        ' Running page count that restarts for each slip, giving the current page within the slip.
        With txtPageNum
            .SummaryGroup = "GroupHeader5"
            .SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
            .SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        End With
        ' With SummaryRunning None, this holds the slip's total pages rather than a running count.
        With txtPageTotal
            .SummaryGroup = "GroupHeader5"
            .SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.None
            .SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        End With


        lblDATE.Text = Format(Now, "印字日時 : yyyy年MM月dd日 HH:mm:ss")

        Dim strTENPO As String
        Dim strTANTO As String
        Dim strBUMON As String
        Dim strJAN As String

        ' Strips " 未登録" from each message, so a message of the form "X 未登録" leaves just "X" for
        ' use in the captions below.
        strTENPO = gstrMsg店舗未登録.Replace(" 未登録", "")
        strTANTO = gstrMsg担当者未登録.Replace(" 未登録", "")
        strBUMON = gstrMsg部門未登録.Replace(" 未登録", "")
        strJAN = gstrMsg商品未登録.Replace(" 未登録", "")

        With Me
            .Label2.Text = "     振替元 ： " & strTENPO & "名"
            .lblH5.Text = " " & strTANTO & "コード ： " & strTANTO & "名"
            .lblH18.Text = strJAN & "コード"
            .lblH17.Text = strJAN & "名 / " & strBUMON & "名"
        End With

        ' When the flag is set, quantities show two decimals, so 1234.5 prints as "1,234.50".
        ' Otherwise the designer's format stays.
        If gbln数量小数桁 Then
            txtKOSU.OutputFormat = "#,###,##0.00"
            txtSumKOSU.OutputFormat = "#,###,##0.00"
        End If

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        ' Both counters advance before the check, so the page check sees this line already
        ' counted.
        mintLineCnt = mintLineCnt + 1
        mintLineGyo = mintLineGyo + 1
        txtLINE.Value = mintLineGyo

        If mintLineCnt < 14 Then
            Me.Detail.NewPage = DataDynamics.ActiveReports.NewPage.None
        Else
            Me.Detail.NewPage = DataDynamics.ActiveReports.NewPage.After
            mintLineCnt = 0
        End If
    End Sub

    Private Sub GroupHeader5_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader5.AfterPrint
        ' The slip header prints again on each page of the slip: only the page's line count restarts here.
        mintLineCnt = 0
    End Sub

    Private Sub GroupFooter5_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter5.AfterPrint
        ' The slip has ended, so the next slip numbers its lines from 1.
        mintLineGyo = 0
    End Sub

    Private Sub GroupHeader5_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader5.BeforePrint
        'ページ合計の印字
        If CInt(txtPageTotal.Text) < 2 Then
            ' A one-page slip hides its page number, page total and lblHifun. Only slips of two or
            ' more pages show them.
            txtPageTotal.Visible = False
            txtPageNum.Visible = False
            lblHifun.Visible = False
        Else
            txtPageTotal.Visible = True
            txtPageNum.Visible = True
            lblHifun.Visible = True
        End If

        '振替元区分に応じた名称表示
        If txtKUBN.Text = "11" Then
            ' A KUBN of "11" looks up the FRKUBN name in gdtbSNAME_11. Any other KUBN, including
            ' blank, uses gdtbSNAME_12.
            Me.txtFRKUBN_NM.Text = fncGetNM_MyTable(gdtbSNAME_11, fncCheck_CInt(txtFRKUBN.Text))
        Else
            Me.txtFRKUBN_NM.Text = fncGetNM_MyTable(gdtbSNAME_12, fncCheck_CInt(txtFRKUBN.Text))
        End If
    End Sub
End Class
