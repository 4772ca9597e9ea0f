' Stand-in for the report engine: the sections and controls of a section report, with the members
' that rptMT0407 and its layout use. Nothing is measured or drawn.
Namespace DataDynamics.ActiveReports

    ''' <summary>
    ''' This enum lacks the BeforeAfter member of the real engine, so a section here can break the
    ''' page before it or after it, but not both.
    ''' </summary>
    Public Enum NewPage
        None
        Before
        After
    End Enum

    Public Enum GroupKeepTogether
        None
        All
    End Enum

    Public Enum RepeatStyle
        None
        All
        OnPageIncludeNoDetail
    End Enum

    Public Enum SummaryType
        None
        SubTotal
        PageCount
    End Enum

    Public Enum SummaryRunning
        None
        Group
    End Enum

    Public Class Section
        Public Property Name As String
        Public Property NewPage As NewPage
        Public ReadOnly Property Controls As New List(Of ARControl)
        Public Event Format As EventHandler
        Public Event BeforePrint As EventHandler
        Public Event AfterPrint As EventHandler

        ''' <summary>
        ''' Format and BeforePrint are raised back to back, with nothing measured between them,
        ''' whereas the real engine lays the section out after Format and raises BeforePrint just
        ''' before rendering it.
        ''' </summary>
        Friend Sub RaiseFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
            RaiseEvent BeforePrint(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseAfterPrint()
            RaiseEvent AfterPrint(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ReportHeader : Inherits Section : End Class
    Public Class PageHeader : Inherits Section : End Class
    Public Class Detail : Inherits Section : End Class
    Public Class GroupFooter : Inherits Section : End Class
    Public Class PageFooter : Inherits Section : End Class
    Public Class ReportFooter : Inherits Section : End Class

    Public Class GroupHeader
        Inherits Section
        Public Property DataField As String
        ''' <summary>
        ''' KeepTogether and GroupKeepTogether are only stored in this stub and its layout code
        ''' never reads them, so a group splits wherever pages break, unlike the real engine, which
        ''' tries to keep such a group on one page.
        ''' </summary>
        Public Property KeepTogether As Boolean
        Public Property GroupKeepTogether As GroupKeepTogether
        Public Property RepeatStyle As RepeatStyle
    End Class

    Public Class ARControl
        Public Property Name As String
        Public Property Text As String
        Public Property Visible As Boolean = True
    End Class

    Public Class Label : Inherits ARControl : End Class
    Public Class Line : Inherits ARControl : End Class
    Public Class Shape : Inherits ARControl : End Class

    Public Class TextBox
        Inherits ARControl
        Private mValue As Object
        Public Property DataField As String = ""
        Public Property OutputFormat As String = ""
        Public Property SummaryType As SummaryType
        Public Property SummaryRunning As SummaryRunning
        Public Property SummaryGroup As String

        ''' <summary>Setting the value sets the text, formatted by OutputFormat.</summary>
        Public Property Value As Object
            Get
                Return mValue
            End Get
            Set(value As Object)
                mValue = value
                If value Is Nothing OrElse IsDBNull(value) Then
                    Text = ""
                ElseIf OutputFormat = "" Then
                    Text = CStr(value)
                Else
                    Text = Format(value, OutputFormat)
                End If
            End Set
        End Property
    End Class

End Namespace

Namespace DataDynamics.ActiveReports.Document

    Public Class Document
        Public ReadOnly Property Pages As New List(Of Page)
    End Class

    ''' <summary>A printed page: one tab-separated line for each section printed on it.</summary>
    Public Class Page
        Public ReadOnly Property Lines As New List(Of String)
    End Class

End Namespace
