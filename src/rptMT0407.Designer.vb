Partial Public Class rptMT0407
    Inherits DataDynamics.ActiveReports.ActiveReport

	Private WithEvents ReportHeader As DataDynamics.ActiveReports.ReportHeader = Nothing
	Public WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
	Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader = Nothing
	Private WithEvents GroupHeader2 As DataDynamics.ActiveReports.GroupHeader = Nothing
	Private WithEvents GroupHeader3 As DataDynamics.ActiveReports.GroupHeader = Nothing
	Private WithEvents GroupHeader4 As DataDynamics.ActiveReports.GroupHeader = Nothing
	Private WithEvents GroupHeader5 As DataDynamics.ActiveReports.GroupHeader = Nothing
	Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
	Private WithEvents GroupFooter5 As DataDynamics.ActiveReports.GroupFooter = Nothing
	Private WithEvents GroupFooter4 As DataDynamics.ActiveReports.GroupFooter = Nothing
	Private WithEvents GroupFooter3 As DataDynamics.ActiveReports.GroupFooter = Nothing
	Private WithEvents GroupFooter2 As DataDynamics.ActiveReports.GroupFooter = Nothing
	Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter = Nothing
	Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
	Private WithEvents ReportFooter As DataDynamics.ActiveReports.ReportFooter = Nothing
	Private lblDATE As DataDynamics.ActiveReports.Label
	Private Label4 As DataDynamics.ActiveReports.Label
	Private lblH4 As DataDynamics.ActiveReports.Label
	Private Label1 As DataDynamics.ActiveReports.Label
	Private lblH5 As DataDynamics.ActiveReports.Label
	Private lblH6 As DataDynamics.ActiveReports.Label
	Private Label2 As DataDynamics.ActiveReports.Label
	Private Shape7 As DataDynamics.ActiveReports.Shape
	Private Shape4 As DataDynamics.ActiveReports.Shape
	Private Shape6 As DataDynamics.ActiveReports.Shape
	Private Shape5 As DataDynamics.ActiveReports.Shape
	Private txtTANTO As DataDynamics.ActiveReports.TextBox
	Private txtDDATE As DataDynamics.ActiveReports.TextBox
	Private txtTENPO_NM As DataDynamics.ActiveReports.TextBox
	Private txtTENPO As DataDynamics.ActiveReports.TextBox
	Private txtDENP As DataDynamics.ActiveReports.TextBox
	Private Label As DataDynamics.ActiveReports.Label
	Private Line As DataDynamics.ActiveReports.Line
	Private txtFRKUBN_NM As DataDynamics.ActiveReports.TextBox
	Private txtFRKUBN As DataDynamics.ActiveReports.TextBox
	Private Label3 As DataDynamics.ActiveReports.Label
	Private Line1 As DataDynamics.ActiveReports.Line
	Private txtTANTO_NM As DataDynamics.ActiveReports.TextBox
	Private Line2 As DataDynamics.ActiveReports.Line
	Private Line3 As DataDynamics.ActiveReports.Line
	Private Line4 As DataDynamics.ActiveReports.Line
	Private Label10 As DataDynamics.ActiveReports.Label
	Private txtPageTotal As DataDynamics.ActiveReports.TextBox
	Private txtPageNum As DataDynamics.ActiveReports.TextBox
	Private lblHifun As DataDynamics.ActiveReports.Label
	Private lblH16 As DataDynamics.ActiveReports.Label
	Private lblH17 As DataDynamics.ActiveReports.Label
	Private lblH19 As DataDynamics.ActiveReports.Label
	Private lblH21 As DataDynamics.ActiveReports.Label
	Private lblH22 As DataDynamics.ActiveReports.Label
	Private lblH23 As DataDynamics.ActiveReports.Label
	Private lblH24 As DataDynamics.ActiveReports.Label
	Private lblH25 As DataDynamics.ActiveReports.Label
	Private lblH18 As DataDynamics.ActiveReports.Label
	Private Line8 As DataDynamics.ActiveReports.Line
	Private Line52 As DataDynamics.ActiveReports.Line
	Private Line53 As DataDynamics.ActiveReports.Line
	Private Line54 As DataDynamics.ActiveReports.Line
	Private Line56 As DataDynamics.ActiveReports.Line
	Private Line57 As DataDynamics.ActiveReports.Line
	Private Line58 As DataDynamics.ActiveReports.Line
	Private Line59 As DataDynamics.ActiveReports.Line
	Private Line60 As DataDynamics.ActiveReports.Line
	Private Line61 As DataDynamics.ActiveReports.Line
	Private Line62 As DataDynamics.ActiveReports.Line
	Private Line63 As DataDynamics.ActiveReports.Line
	Private txtKUBN As DataDynamics.ActiveReports.TextBox
	Private Shape3 As DataDynamics.ActiveReports.Shape
	Private txtMEMO As DataDynamics.ActiveReports.TextBox
	Private txtLINE As DataDynamics.ActiveReports.TextBox
	Private txtJAN_NM As DataDynamics.ActiveReports.TextBox
	Private txtDKIN As DataDynamics.ActiveReports.TextBox
	Private txtJAN As DataDynamics.ActiveReports.TextBox
	Private txtKOSU As DataDynamics.ActiveReports.TextBox
	Private Line64 As DataDynamics.ActiveReports.Line
	Private Line65 As DataDynamics.ActiveReports.Line
	Private Line66 As DataDynamics.ActiveReports.Line
	Private Line67 As DataDynamics.ActiveReports.Line
	Private Line69 As DataDynamics.ActiveReports.Line
	Private Line70 As DataDynamics.ActiveReports.Line
	Private Line71 As DataDynamics.ActiveReports.Line
	Private Line72 As DataDynamics.ActiveReports.Line
	Private Line73 As DataDynamics.ActiveReports.Line
	Private Line74 As DataDynamics.ActiveReports.Line
	Private Line75 As DataDynamics.ActiveReports.Line
	Private Line76 As DataDynamics.ActiveReports.Line
	Private txtDKEI As DataDynamics.ActiveReports.TextBox
	Private txtUKIN As DataDynamics.ActiveReports.TextBox
	Private txtUKEI As DataDynamics.ActiveReports.TextBox
	Private Line5 As DataDynamics.ActiveReports.Line
	Private Label7 As DataDynamics.ActiveReports.Label
	Private Label8 As DataDynamics.ActiveReports.Label
	Private Label9 As DataDynamics.ActiveReports.Label
	Private txtSumDKEI As DataDynamics.ActiveReports.TextBox
	Private txtSumUKEI As DataDynamics.ActiveReports.TextBox
	Private Line6 As DataDynamics.ActiveReports.Line
	Private Line7 As DataDynamics.ActiveReports.Line
	Private Line9 As DataDynamics.ActiveReports.Line
	Private Line10 As DataDynamics.ActiveReports.Line
	Private Line11 As DataDynamics.ActiveReports.Line
	Private Line12 As DataDynamics.ActiveReports.Line
	Private Line13 As DataDynamics.ActiveReports.Line
	Private Line14 As DataDynamics.ActiveReports.Line
	Private Line15 As DataDynamics.ActiveReports.Line
	Private txtSumKOSU As DataDynamics.ActiveReports.TextBox
	'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer
    Public Sub InitializeReport()
        Me.LoadLayout(Me.GetType, "MT0407.rptMT0407.rpx")
        Me.ReportHeader = CType(Me.Sections("ReportHeader"),DataDynamics.ActiveReports.ReportHeader)
        Me.PageHeader = CType(Me.Sections("PageHeader"),DataDynamics.ActiveReports.PageHeader)
        Me.GroupHeader1 = CType(Me.Sections("GroupHeader1"),DataDynamics.ActiveReports.GroupHeader)
        Me.GroupHeader2 = CType(Me.Sections("GroupHeader2"),DataDynamics.ActiveReports.GroupHeader)
        Me.GroupHeader3 = CType(Me.Sections("GroupHeader3"),DataDynamics.ActiveReports.GroupHeader)
        Me.GroupHeader4 = CType(Me.Sections("GroupHeader4"),DataDynamics.ActiveReports.GroupHeader)
        Me.GroupHeader5 = CType(Me.Sections("GroupHeader5"),DataDynamics.ActiveReports.GroupHeader)
        Me.Detail = CType(Me.Sections("Detail"),DataDynamics.ActiveReports.Detail)
        Me.GroupFooter5 = CType(Me.Sections("GroupFooter5"),DataDynamics.ActiveReports.GroupFooter)
        Me.GroupFooter4 = CType(Me.Sections("GroupFooter4"),DataDynamics.ActiveReports.GroupFooter)
        Me.GroupFooter3 = CType(Me.Sections("GroupFooter3"),DataDynamics.ActiveReports.GroupFooter)
        Me.GroupFooter2 = CType(Me.Sections("GroupFooter2"),DataDynamics.ActiveReports.GroupFooter)
        Me.GroupFooter1 = CType(Me.Sections("GroupFooter1"),DataDynamics.ActiveReports.GroupFooter)
        Me.PageFooter = CType(Me.Sections("PageFooter"),DataDynamics.ActiveReports.PageFooter)
        Me.ReportFooter = CType(Me.Sections("ReportFooter"),DataDynamics.ActiveReports.ReportFooter)
        Me.lblDATE = CType(Me.PageHeader.Controls(0),DataDynamics.ActiveReports.Label)
        Me.Label4 = CType(Me.PageHeader.Controls(1),DataDynamics.ActiveReports.Label)
        Me.lblH4 = CType(Me.GroupHeader5.Controls(0),DataDynamics.ActiveReports.Label)
        Me.Label1 = CType(Me.GroupHeader5.Controls(1),DataDynamics.ActiveReports.Label)
        Me.lblH5 = CType(Me.GroupHeader5.Controls(2),DataDynamics.ActiveReports.Label)
        Me.lblH6 = CType(Me.GroupHeader5.Controls(3),DataDynamics.ActiveReports.Label)
        Me.Label2 = CType(Me.GroupHeader5.Controls(4),DataDynamics.ActiveReports.Label)
        Me.Shape7 = CType(Me.GroupHeader5.Controls(5),DataDynamics.ActiveReports.Shape)
        Me.Shape4 = CType(Me.GroupHeader5.Controls(6),DataDynamics.ActiveReports.Shape)
        Me.Shape6 = CType(Me.GroupHeader5.Controls(7),DataDynamics.ActiveReports.Shape)
        Me.Shape5 = CType(Me.GroupHeader5.Controls(8),DataDynamics.ActiveReports.Shape)
        Me.txtTANTO = CType(Me.GroupHeader5.Controls(9),DataDynamics.ActiveReports.TextBox)
        Me.txtDDATE = CType(Me.GroupHeader5.Controls(10),DataDynamics.ActiveReports.TextBox)
        Me.txtTENPO_NM = CType(Me.GroupHeader5.Controls(11),DataDynamics.ActiveReports.TextBox)
        Me.txtTENPO = CType(Me.GroupHeader5.Controls(12),DataDynamics.ActiveReports.TextBox)
        Me.txtDENP = CType(Me.GroupHeader5.Controls(13),DataDynamics.ActiveReports.TextBox)
        Me.Label = CType(Me.GroupHeader5.Controls(14),DataDynamics.ActiveReports.Label)
        Me.Line = CType(Me.GroupHeader5.Controls(15),DataDynamics.ActiveReports.Line)
        Me.txtFRKUBN_NM = CType(Me.GroupHeader5.Controls(16),DataDynamics.ActiveReports.TextBox)
        Me.txtFRKUBN = CType(Me.GroupHeader5.Controls(17),DataDynamics.ActiveReports.TextBox)
        Me.Label3 = CType(Me.GroupHeader5.Controls(18),DataDynamics.ActiveReports.Label)
        Me.Line1 = CType(Me.GroupHeader5.Controls(19),DataDynamics.ActiveReports.Line)
        Me.txtTANTO_NM = CType(Me.GroupHeader5.Controls(20),DataDynamics.ActiveReports.TextBox)
        Me.Line2 = CType(Me.GroupHeader5.Controls(21),DataDynamics.ActiveReports.Line)
        Me.Line3 = CType(Me.GroupHeader5.Controls(22),DataDynamics.ActiveReports.Line)
        Me.Line4 = CType(Me.GroupHeader5.Controls(23),DataDynamics.ActiveReports.Line)
        Me.Label10 = CType(Me.GroupHeader5.Controls(24),DataDynamics.ActiveReports.Label)
        Me.txtPageTotal = CType(Me.GroupHeader5.Controls(25),DataDynamics.ActiveReports.TextBox)
        Me.txtPageNum = CType(Me.GroupHeader5.Controls(26),DataDynamics.ActiveReports.TextBox)
        Me.lblHifun = CType(Me.GroupHeader5.Controls(27),DataDynamics.ActiveReports.Label)
        Me.lblH16 = CType(Me.GroupHeader5.Controls(28),DataDynamics.ActiveReports.Label)
        Me.lblH17 = CType(Me.GroupHeader5.Controls(29),DataDynamics.ActiveReports.Label)
        Me.lblH19 = CType(Me.GroupHeader5.Controls(30),DataDynamics.ActiveReports.Label)
        Me.lblH21 = CType(Me.GroupHeader5.Controls(31),DataDynamics.ActiveReports.Label)
        Me.lblH22 = CType(Me.GroupHeader5.Controls(32),DataDynamics.ActiveReports.Label)
        Me.lblH23 = CType(Me.GroupHeader5.Controls(33),DataDynamics.ActiveReports.Label)
        Me.lblH24 = CType(Me.GroupHeader5.Controls(34),DataDynamics.ActiveReports.Label)
        Me.lblH25 = CType(Me.GroupHeader5.Controls(35),DataDynamics.ActiveReports.Label)
        Me.lblH18 = CType(Me.GroupHeader5.Controls(36),DataDynamics.ActiveReports.Label)
        Me.Line8 = CType(Me.GroupHeader5.Controls(37),DataDynamics.ActiveReports.Line)
        Me.Line52 = CType(Me.GroupHeader5.Controls(38),DataDynamics.ActiveReports.Line)
        Me.Line53 = CType(Me.GroupHeader5.Controls(39),DataDynamics.ActiveReports.Line)
        Me.Line54 = CType(Me.GroupHeader5.Controls(40),DataDynamics.ActiveReports.Line)
        Me.Line56 = CType(Me.GroupHeader5.Controls(41),DataDynamics.ActiveReports.Line)
        Me.Line57 = CType(Me.GroupHeader5.Controls(42),DataDynamics.ActiveReports.Line)
        Me.Line58 = CType(Me.GroupHeader5.Controls(43),DataDynamics.ActiveReports.Line)
        Me.Line59 = CType(Me.GroupHeader5.Controls(44),DataDynamics.ActiveReports.Line)
        Me.Line60 = CType(Me.GroupHeader5.Controls(45),DataDynamics.ActiveReports.Line)
        Me.Line61 = CType(Me.GroupHeader5.Controls(46),DataDynamics.ActiveReports.Line)
        Me.Line62 = CType(Me.GroupHeader5.Controls(47),DataDynamics.ActiveReports.Line)
        Me.Line63 = CType(Me.GroupHeader5.Controls(48),DataDynamics.ActiveReports.Line)
        Me.txtKUBN = CType(Me.GroupHeader5.Controls(49),DataDynamics.ActiveReports.TextBox)
        Me.Shape3 = CType(Me.GroupHeader5.Controls(50),DataDynamics.ActiveReports.Shape)
        Me.txtMEMO = CType(Me.Detail.Controls(0),DataDynamics.ActiveReports.TextBox)
        Me.txtLINE = CType(Me.Detail.Controls(1),DataDynamics.ActiveReports.TextBox)
        Me.txtJAN_NM = CType(Me.Detail.Controls(2),DataDynamics.ActiveReports.TextBox)
        Me.txtDKIN = CType(Me.Detail.Controls(3),DataDynamics.ActiveReports.TextBox)
        Me.txtJAN = CType(Me.Detail.Controls(4),DataDynamics.ActiveReports.TextBox)
        Me.txtKOSU = CType(Me.Detail.Controls(5),DataDynamics.ActiveReports.TextBox)
        Me.Line64 = CType(Me.Detail.Controls(6),DataDynamics.ActiveReports.Line)
        Me.Line65 = CType(Me.Detail.Controls(7),DataDynamics.ActiveReports.Line)
        Me.Line66 = CType(Me.Detail.Controls(8),DataDynamics.ActiveReports.Line)
        Me.Line67 = CType(Me.Detail.Controls(9),DataDynamics.ActiveReports.Line)
        Me.Line69 = CType(Me.Detail.Controls(10),DataDynamics.ActiveReports.Line)
        Me.Line70 = CType(Me.Detail.Controls(11),DataDynamics.ActiveReports.Line)
        Me.Line71 = CType(Me.Detail.Controls(12),DataDynamics.ActiveReports.Line)
        Me.Line72 = CType(Me.Detail.Controls(13),DataDynamics.ActiveReports.Line)
        Me.Line73 = CType(Me.Detail.Controls(14),DataDynamics.ActiveReports.Line)
        Me.Line74 = CType(Me.Detail.Controls(15),DataDynamics.ActiveReports.Line)
        Me.Line75 = CType(Me.Detail.Controls(16),DataDynamics.ActiveReports.Line)
        Me.Line76 = CType(Me.Detail.Controls(17),DataDynamics.ActiveReports.Line)
        Me.txtDKEI = CType(Me.Detail.Controls(18),DataDynamics.ActiveReports.TextBox)
        Me.txtUKIN = CType(Me.Detail.Controls(19),DataDynamics.ActiveReports.TextBox)
        Me.txtUKEI = CType(Me.Detail.Controls(20),DataDynamics.ActiveReports.TextBox)
        Me.Line5 = CType(Me.GroupFooter5.Controls(0),DataDynamics.ActiveReports.Line)
        Me.Label7 = CType(Me.GroupFooter5.Controls(1),DataDynamics.ActiveReports.Label)
        Me.Label8 = CType(Me.GroupFooter5.Controls(2),DataDynamics.ActiveReports.Label)
        Me.Label9 = CType(Me.GroupFooter5.Controls(3),DataDynamics.ActiveReports.Label)
        Me.txtSumDKEI = CType(Me.GroupFooter5.Controls(4),DataDynamics.ActiveReports.TextBox)
        Me.txtSumUKEI = CType(Me.GroupFooter5.Controls(5),DataDynamics.ActiveReports.TextBox)
        Me.Line6 = CType(Me.GroupFooter5.Controls(6),DataDynamics.ActiveReports.Line)
        Me.Line7 = CType(Me.GroupFooter5.Controls(7),DataDynamics.ActiveReports.Line)
        Me.Line9 = CType(Me.GroupFooter5.Controls(8),DataDynamics.ActiveReports.Line)
        Me.Line10 = CType(Me.GroupFooter5.Controls(9),DataDynamics.ActiveReports.Line)
        Me.Line11 = CType(Me.GroupFooter5.Controls(10),DataDynamics.ActiveReports.Line)
        Me.Line12 = CType(Me.GroupFooter5.Controls(11),DataDynamics.ActiveReports.Line)
        Me.Line13 = CType(Me.GroupFooter5.Controls(12),DataDynamics.ActiveReports.Line)
        Me.Line14 = CType(Me.GroupFooter5.Controls(13),DataDynamics.ActiveReports.Line)
        Me.Line15 = CType(Me.GroupFooter5.Controls(14),DataDynamics.ActiveReports.Line)
        Me.txtSumKOSU = CType(Me.GroupFooter5.Controls(15),DataDynamics.ActiveReports.TextBox)
    End Sub

End Class
