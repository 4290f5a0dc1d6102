Imports System.Data.SQLite
Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's own parts as PFM.My.MyApplication does, on a fresh database beside the
''' tests, and answers the dialogs they open.
''' </summary>
Friend Module TestHelpers

    Friend ReadOnly Property Forms As PFM.My.MyProject.MyForms
        Get
            Return PFM.My.MyProject.Forms
        End Get
    End Property

    Friend ReadOnly Property Settings As PFM.My.MySettings
        Get
            Return PFM.My.MySettings.Default
        End Get
    End Property

    Friend ReadOnly DatabaseFile As String = AppDomain.CurrentDomain.BaseDirectory & "money_data2.sdf"

    ''' <summary>Closes every form of the last test and makes money_data2.sdf anew from money_data2.sql.</summary>
    Sub FreshDatabase(ParamArray sql() As String)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Forms.Form1 = Nothing
        If File.Exists(DatabaseFile) Then File.Delete(DatabaseFile)
        RunSql(File.ReadAllText(AppDomain.CurrentDomain.BaseDirectory & "money_data2.sql"))
        For Each statement As String In sql
            RunSql(statement)
        Next
        Settings.UpgradeSettings = False
        Settings.TipOfTheDay = False
        Settings.AutoPayments = False
        PFM.Module1.highestdeletedseq = 0
    End Sub

    Sub RunSql(ByVal sql As String)
        Using conn As New SQLiteConnection("data source=" & DatabaseFile), cmd As New SQLiteCommand(sql, conn)
            conn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Function QueryScalar(ByVal sql As String) As Object
        Using conn As New SQLiteConnection("data source=" & DatabaseFile), cmd As New SQLiteCommand(sql, conn)
            conn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Shows the main window, as the program's start does, and lets it finish loading.</summary>
    Function StartForm1() As PFM.Form1
        Dim main As PFM.Form1 = Forms.Form1
        main.Show()
        Pump()
        Return main
    End Function

    Sub Pump(Optional ByVal times As Integer = 5)
        For i As Integer = 1 To times
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    Function Find(Of T As Control)(ByVal parent As Control) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then Return CType(c, T)
            Dim inner As T = Find(Of T)(c)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function
End Module

''' <summary>
''' Answers, in turn, each modal window the program opens while it lives: a DialogResult closes it
''' with that result, a String is typed into its first text box and its first button pressed. The
''' captions of the windows answered are kept; a window with no answer left gets OK.
''' </summary>
Friend Class DialogAnswers
    Implements IDisposable

    Private WithEvents Ticker As New Timer With {.Interval = 40}
    Private ReadOnly answers As New Queue(Of Object)
    Private ReadOnly pending As New HashSet(Of Form)
    Friend ReadOnly Captions As New List(Of String)
    Friend ReadOnly Messages As New List(Of String)

    Sub New(ByVal ParamArray answers() As Object)
        For Each a As Object In answers
            Me.answers.Enqueue(a)
        Next
        Ticker.Start()
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(w) w.Modal AndAlso w.Visible)
        If f Is Nothing OrElse pending.Contains(f) Then Exit Sub
        pending.Add(f)
        Captions.Add(f.Text)
        Dim text As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If text IsNot Nothing Then Messages.Add(CStr(text.GetValue(f)))
        Dim answer As Object = If(answers.Count > 0, answers.Dequeue(), DialogResult.OK)
        ' Answered after this tick, so that a window the answer opens is answered too.
        f.BeginInvoke(New Action(Sub() GiveAnswer(f, answer)))
    End Sub

    Private Sub GiveAnswer(ByVal f As Form, ByVal answer As Object)
        If TypeOf answer Is String Then
            ' A file dialog takes the name in its editable combo box, any other window in its first text box.
            Dim combos As New List(Of ComboBox)
            Collect(f, combos)
            Dim entry As Control = combos.FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
            If entry Is Nothing Then entry = TestHelpers.Find(Of TextBox)(f)
            entry.Text = CStr(answer)
            Dim buttons As New List(Of Button)
            Collect(f, buttons)
            Dim ok As Button = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Open" OrElse b.Text.Replace("&", "") = "OK")
            Dim press As Button = If(ok, buttons(0))
            press.PerformClick()
        Else
            f.DialogResult = CType(answer, DialogResult)
        End If
        pending.Remove(f)
    End Sub

    Private Shared Sub Collect(Of T As Control)(ByVal parent As Control, ByVal found As List(Of T))
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then found.Add(CType(c, T))
            Collect(c, found)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Stop()
        Ticker.Dispose()
    End Sub
End Class
