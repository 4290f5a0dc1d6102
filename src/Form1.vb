<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These three date columns and MyDate have no WithEvents, so no Handles clause can bind to
    ''' their events. Any handler for them must be attached with AddHandler after
    ''' InitializeComponent has created the column.
    ''' </summary>
    Friend PaymentsStartDate As CalendarColumn
    Friend PaymentsEndDate As CalendarColumn
    Friend PaymentsNextDate As CalendarColumn
    ''' <summary>
    ''' This column also has no WithEvents, so its events need AddHandler rather than Handles.
    ''' </summary>
    Friend MyDate As CalendarColumn
    ''' <summary>
    ''' Timer1 is a Windows Forms timer, so its Tick runs on the UI thread and may touch these
    ''' controls directly without Invoke.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents DonateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompactDbToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportPreviousDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotalSlectedTransactionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' The public fields below are plain state with no change notification, so other forms or code
    ''' setting them do not refresh anything here. Until assigned, the strings are Nothing,
    ''' ReturnValue is 0 and the Booleans are False. A check of FinishedLoading made before anything
    ''' sets it therefore reads False.
    ''' </summary>
    Public previousdescription As String
    Public DODO As String
    ''' <summary>
    ''' ReturnValue is Decimal rather than Double, so adding amounts such as 0.10 and 0.20 gives
    ''' exactly 0.30 with no binary rounding.
    ''' </summary>
    Public ReturnValue As Decimal
    Public NewTransRow As Boolean
    Public FinishedLoading As Boolean
    Public DateChanged As Boolean
    Public BudgetForcasterOpen As Boolean

    ''' <summary>
    ''' The debugger steps over this constructor. InitializeComponent must stay the first call.
    ''' Until it runs, every control, binding source and table adapter field here is Nothing, and
    ''' touching one earlier throws NullReferenceException.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        AddHandler DefaultCheckBox.DataBindings("CheckState").Format, AddressOf CheckStateFormat
        AddHandler interestcheckbox.DataBindings("CheckState").Format, AddressOf CheckStateFormat
        AddHandler DefaultCheckBox.DataBindings("CheckState").Parse, AddressOf CheckStateFormat
        AddHandler interestcheckbox.DataBindings("CheckState").Parse, AddressOf CheckStateFormat
        ' Mono sizes "N Accounts" wider than the designer's 74 pixels, and the account strip's
        ' overflow button then takes the room of Goto Default Account.
        BindingNavigator1.CanOverflow = False
        ' Mono's month calendar makes each day as tall as the font's height and draws no day whose
        ' line is taller; at 8 points the days fit.
        MonthCalendar1.Font = New Font(MonthCalendar1.Font.FontFamily, 8)
        DateTimePicker1.CalendarFont = MonthCalendar1.Font
    End Sub

    ''' <summary>
    ''' Mono's binding does not turn the account's Boolean into a check box's CheckState, nor back,
    ''' so it is done here.
    ''' </summary>
    Private Sub CheckStateFormat(ByVal sender As Object, ByVal e As ConvertEventArgs)
        If e.DesiredType Is GetType(CheckState) AndAlso Not TypeOf e.Value Is CheckState Then
            e.Value = If(IsDBNull(e.Value) OrElse e.Value Is Nothing OrElse Not CBool(e.Value), CheckState.Unchecked, CheckState.Checked)
        ElseIf e.DesiredType Is GetType(Boolean) AndAlso TypeOf e.Value Is CheckState Then
            e.Value = (CType(e.Value, CheckState) = CheckState.Checked)
        End If
    End Sub
End Class
