' Stand-in for the Crystal Reports engine and viewer, a Windows-only renderer that no registry
' serves. No .rpt layout is read or drawn: a report hands out a text object for any name it is
' asked for, and the viewer plainly shows what the program gave it (the report's name, the texts
' of its text objects and the selection formula).
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Text
Imports System.Windows.Forms

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private ReadOnly _definition As New ReportDefinition

        Public ReadOnly Property ReportDefinition As ReportDefinition
            Get
                Return _definition
            End Get
        End Property

        Public ReadOnly Property DataSource As Object

        ''' <summary>
        ''' This only keeps the object. The real engine binds the report's tables to the given data,
        ''' but here nothing is read from it and the viewer never shows it.
        ''' </summary>
        Public Sub SetDataSource(ByVal dataSet As Object)
            _DataSource = dataSet
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections
        Public ReadOnly Property ReportObjects As New ReportObjects
    End Class

    Public Class Section
    End Class

    Public Class Sections
        Private ReadOnly items As New Dictionary(Of Integer, Section)

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                ' Any index gets a section here, made on first use. A real report has only the
                ' sections its layout defines.
                If Not items.ContainsKey(index) Then items(index) = New Section
                Return items(index)
            End Get
        End Property
    End Class

    Public Class ReportObject
        Public Property Name As String
    End Class

    Public Class TextObject
        Inherits ReportObject

        Public Property Text As String = ""
    End Class

    ''' <summary>The report's objects by name; a name not met before gets a new, empty text object.</summary>
    Public Class ReportObjects
        Implements IEnumerable(Of TextObject)

        Private ReadOnly items As New List(Of TextObject)

        Default Public ReadOnly Property Item(ByVal name As String) As ReportObject
            Get
                Dim found As TextObject = items.Find(Function(t) t.Name = name)
                If found Is Nothing Then
                    found = New TextObject With {.Name = name}
                    items.Add(found)
                End If
                Return found
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of TextObject) Implements IEnumerable(Of TextObject).GetEnumerator
            Return items.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

End Namespace

Namespace CrystalDecisions.Shared
    Public Class RequestContext
    End Class

    Public Class ExportOptions
    End Class
End Namespace

Namespace CrystalDecisions.ReportSource
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms

    ''' <summary>The page of the viewer: plain text of what the report holds.</summary>
    Public Class PageView
        Inherits UserControl

        Friend ReadOnly Page As New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Both}

        Public Sub New()
            Controls.Add(Page)
        End Sub
    End Class

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly _pageView As New PageView With {.Dock = DockStyle.Fill}
        Private _reportSource As Object
        Private _selectionFormula As String = ""

        Public Sub New()
            Controls.Add(_pageView)
        End Sub

        Public Property ActiveViewIndex As Integer
        Public Shadows Property BorderStyle As BorderStyle
        Public Property DisplayGroupTree As Boolean
        Public Property DisplayStatusBar As Boolean
        Public Property DisplayToolbar As Boolean
        Public Property DisplayBackgroundEdge As Boolean
        Public Property ViewTimeSelectionFormula As String = ""

        Public Property SelectionFormula As String
            Get
                Return _selectionFormula
            End Get
            Set(ByVal value As String)
                _selectionFormula = value
                ShowReport()
            End Set
        End Property

        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(ByVal value As Object)
                _reportSource = value
                ShowReport()
            End Set
        End Property

        ''' <summary>Sets the zoom and shows the page again, with the texts given since.</summary>
        Public Sub Zoom(ByVal zoomLevel As Integer)
            ' zoomLevel is ignored here, whereas the real viewer changes the page's magnification.
            ' This only redraws the text.
            ShowReport()
        End Sub

        ''' <summary>The text that the page shows.</summary>
        Public ReadOnly Property PageText As String
            Get
                Return _pageView.Page.Text
            End Get
        End Property

        Private Sub ShowReport()
            Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(_reportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
            If report Is Nothing Then
                _pageView.Page.Text = ""
                Exit Sub
            End If
            Dim page As New StringBuilder
            page.AppendLine("Report: " & report.GetType().Name)
            For Each t As CrystalDecisions.CrystalReports.Engine.TextObject In report.ReportDefinition.ReportObjects
                page.AppendLine(t.Text)
            Next
            page.AppendLine("Selection: " & _selectionFormula)
            _pageView.Page.Text = page.ToString()
        End Sub
    End Class

End Namespace
