''' <summary>
''' Typed wrapper over the report embedded as balance_plot.rpt. The overridden properties ignore anything
''' assigned to them.
''' </summary>
Public Class balance_plot
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "balance_plot.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "PFM.balance_plot.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
