' Stand-in for the report engine: a section report that loads its XML layout from the report's
' assembly and lays the rows of its DataSource out into pages of text lines. No heights, fonts,
' drawing, export or viewer.
Namespace DataDynamics.ActiveReports

    Public Class ActiveReport
        Private ReadOnly mSections As New List(Of Section)
        ' Pages of each group occurrence, kept from the counting pass.
        Private ReadOnly mSpan As New Dictionary(Of String, Integer)
        Private mDocument As Document.Document
        Private mOpen As List(Of GroupHeader)
        Private mFirstRow As Dictionary(Of Section, Integer)
        Private mFirstPage As Dictionary(Of Section, Integer)
        Private mRow As Integer
        Private mBody As Boolean
        Private mBreak As Boolean

        Public Event DataInitialize As EventHandler
        Public Property DataSource As DataTable

        Public ReadOnly Property Document As Document.Document
            Get
                Return mDocument
            End Get
        End Property

        Public ReadOnly Property Sections(name As String) As Section
            Get
                Return mSections.Find(Function(s) s.Name = name)
            End Get
        End Property

        ''' <summary>Creates the sections and their controls, in order, from the layout embedded in type's assembly.</summary>
        Public Sub LoadLayout(type As Type, name As String)
            Dim layout = XDocument.Load(type.Assembly.GetManifestResourceStream(name))
            For Each xs In layout.Root.Elements("Section")
                Dim s = CType(Create(xs), Section)
                For Each xc In xs.Elements("Control")
                    s.Controls.Add(CType(Create(xc), ARControl))
                Next
                mSections.Add(s)
            Next
        End Sub

        Private Shared Function Create(x As XElement) As Object
            Dim t = GetType(Section).Assembly.GetType("DataDynamics.ActiveReports." & x.@Type.Replace("AR.Field", "TextBox").Replace("AR.", ""))
            Dim o = Activator.CreateInstance(t)
            For Each a In x.Attributes().Where(Function(y) y.Name <> "Type")
                Dim p = t.GetProperty(a.Name.LocalName)
                p.SetValue(o, If(p.PropertyType.IsEnum, [Enum].Parse(p.PropertyType, a.Value), CTypeDynamic(a.Value, p.PropertyType)))
            Next
            Return o
        End Function

        Public Sub Run()
            RaiseEvent DataInitialize(Me, EventArgs.Empty)
            ' The first layout counts the pages of each group, which PageCount totals need up front.
            Lay()
            Lay()
        End Sub

        Private Sub Lay()
            Dim heads = mSections.OfType(Of GroupHeader)().ToList()
            Dim foots = mSections.OfType(Of GroupFooter)().Reverse().ToList()
            Dim rows = DataSource.Rows
            mDocument = New Document.Document
            mOpen = New List(Of GroupHeader)
            mFirstRow = New Dictionary(Of Section, Integer)
            mFirstPage = New Dictionary(Of Section, Integer)
            StartPage()
            For i = 0 To rows.Count - 1
                Dim row = rows(i)
                Dim prev = If(i = 0, Nothing, rows(i - 1))
                ' The outermost group whose value changed, all of them on the first row.
                Dim k = heads.FindIndex(Function(h) prev Is Nothing OrElse Not Equals(row(h.DataField), prev(h.DataField)))
                If k < 0 Then k = heads.Count
                If i > 0 Then Close(heads, foots, k)
                For Each h In heads.Skip(k)
                    mFirstRow(h) = i
                    Print(h, row)
                    mOpen.Add(h)
                Next
                mRow = i
                Print(mSections.OfType(Of Detail)().First(), row)
            Next
            If rows.Count > 0 Then Close(heads, foots, 0)
        End Sub

        ''' <summary>Prints the footers from the innermost group out to group k.</summary>
        Private Sub Close(heads As List(Of GroupHeader), foots As List(Of GroupFooter), k As Integer)
            For i = heads.Count - 1 To k Step -1
                Print(foots(i), DataSource.Rows(mRow))
                mSpan(Occurrence(heads(i))) = mDocument.Pages.Count - mFirstPage(heads(i)) + 1
                mOpen.Remove(heads(i))
            Next
        End Sub

        Private Sub Print(s As Section, row As DataRow)
            If mBreak OrElse (s.NewPage = NewPage.Before AndAlso mBody) Then StartPage()
            If TypeOf s Is GroupHeader Then mFirstPage(s) = mDocument.Pages.Count
            For Each tb In s.Controls.OfType(Of TextBox)()
                If tb.SummaryType <> SummaryType.None Then
                    tb.Value = Summary(tb)
                ElseIf tb.DataField <> "" Then
                    tb.Value = row(tb.DataField)
                End If
            Next
            s.RaiseFormat()
            AddLine(s)
            s.RaiseAfterPrint()
            mBody = mBody OrElse TypeOf s Is Detail OrElse TypeOf s Is GroupFooter
            mBreak = s.NewPage = NewPage.After
        End Sub

        ''' <summary>Starts a page with the page header and the open group headers that repeat, as they stand.</summary>
        Private Sub StartPage()
            mDocument.Pages.Add(New Document.Page)
            mBody = False
            mBreak = False
            Print(mSections.OfType(Of PageHeader)().First(), Nothing)
            For Each h In mOpen.Where(Function(g) g.RepeatStyle <> RepeatStyle.None)
                For Each tb In h.Controls.OfType(Of TextBox)().Where(Function(c) c.SummaryType = SummaryType.PageCount)
                    tb.Value = Summary(tb)
                Next
                AddLine(h)
            Next
        End Sub

        Private Function Summary(tb As TextBox) As Object
            Dim g = Sections(tb.SummaryGroup)
            If tb.SummaryType = SummaryType.SubTotal Then
                Return DataSource.Rows.Cast(Of DataRow)().Skip(mFirstRow(g)).Take(mRow - mFirstRow(g) + 1).Sum(Function(r) CDec(r(tb.DataField)))
            ElseIf tb.SummaryRunning = SummaryRunning.Group Then
                Return mDocument.Pages.Count - mFirstPage(g) + 1
            End If
            Dim pages As Integer
            mSpan.TryGetValue(Occurrence(g), pages)
            Return pages
        End Function

        ''' <summary>The key of the group's current occurrence in mSpan: its name and first row.</summary>
        Private Function Occurrence(g As Section) As String
            Return g.Name & "#" & mFirstRow(g)
        End Function

        Private Sub AddLine(s As Section)
            Dim texts = s.Controls.Where(Function(c) c.Visible AndAlso c.Text <> "").Select(Function(c) c.Text)
            If texts.Any() Then mDocument.Pages.Last().Lines.Add(String.Join(vbTab, texts))
        End Sub
    End Class

End Namespace
