''' <summary>
''' Typed DataSet of PFM's database, money_data2.sdf: the tables the table adapters fill and save,
''' under the names of their TableMappings, and the relations the binding sources follow.
''' The keys that the INSERTs send but the code never sets (seq, and soindex of sorder) are made
''' here, counting up from the largest value loaded.
''' </summary>
Partial Public Class money_dataDataSet
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Tables are added before the relations because each relation reads its columns through the
    ''' typed properties, which find the tables by name. With a table not yet added, its property
    ''' gives Nothing and building the relation fails.
    ''' </summary>
    Public Sub New()
        DataSetName = "money_dataDataSet"
        Tables.Add(New accountDataTable)
        Tables.Add(New accounttypeDataTable)
        Tables.Add(New transactionsDataTable)
        Tables.Add(New budgetDataTable)
        Tables.Add(New budget_transDataTable)
        Tables.Add(New sorderDataTable)
        Tables.Add(New passwordDataTable)
        Tables.Add(New motdDataTable)
        ' Passing False creates no constraints. bankname gets no unique constraint and
        ' transactions.account gets no foreign key, so duplicate bank names and transactions that
        ' name no account are both accepted. Deleting or renaming an account leaves its
        ' transactions untouched. GetChildRows on an account row returns the transactions whose
        ' account equals its bankname.
        Relations.Add(New DataRelation("accounttransactions", account.Columns("bankname"), transactions.Columns("account"), False))
        ' A DataRelation needs parent and child columns of the same type. seq and link_trans_seq
        ' are both Long, so changing the type of either makes this line throw.
        Relations.Add(New DataRelation("transactionsbudget_trans", transactions.Columns("seq"), budget_trans.Columns("link_trans_seq"), False))
        ' This follows the same rule as accounttransactions: standing orders are matched to
        ' accounts by soaccount equal to bankname, and nothing checks that the account exists.
        Relations.Add(New DataRelation("accountsorder", account.Columns("bankname"), sorder.Columns("soaccount"), False))
    End Sub

    ''' <summary>
    ''' Each typed property looks its table up by name on every call instead of keeping a reference.
    ''' So it gives Nothing once the table is removed or renamed in Tables.
    ''' </summary>
    Public ReadOnly Property account As accountDataTable
        Get
            Return CType(Tables("account"), accountDataTable)
        End Get
    End Property

    Public ReadOnly Property accounttype As accounttypeDataTable
        Get
            Return CType(Tables("accounttype"), accounttypeDataTable)
        End Get
    End Property

    Public ReadOnly Property transactions As transactionsDataTable
        Get
            Return CType(Tables("transactions"), transactionsDataTable)
        End Get
    End Property

    Public ReadOnly Property budget As budgetDataTable
        Get
            Return CType(Tables("budget"), budgetDataTable)
        End Get
    End Property

    Public ReadOnly Property budget_trans As budget_transDataTable
        Get
            Return CType(Tables("budget_trans"), budget_transDataTable)
        End Get
    End Property

    Public ReadOnly Property sorder As sorderDataTable
        Get
            Return CType(Tables("sorder"), sorderDataTable)
        End Get
    End Property

    Public ReadOnly Property password As passwordDataTable
        Get
            Return CType(Tables("password"), passwordDataTable)
        End Get
    End Property

    Public ReadOnly Property motd As motdDataTable
        Get
            Return CType(Tables("motd"), motdDataTable)
        End Get
    End Property

    ''' <summary>A table of this DataSet: its columns, and its key, made by the table where keyMade.</summary>
    Public MustInherit Class TypedTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' Every table built on this gets one Long key column, named by key. With keyMade, the
        ''' column numbers new rows 1, 2, 3 and moves past larger keys that are loaded: after rows
        ''' with seq 4 and 9 come in, the next new row gets 10. Without keyMade, a row must be given
        ''' its key before it is added.
        ''' </summary>
        Protected Sub New(ByVal name As String, ByVal key As String, ByVal keyMade As Boolean)
            MyBase.New(name)
            Dim keyColumn As DataColumn = Columns.Add(key, GetType(Long))
            If keyMade Then
                keyColumn.AutoIncrement = True
                keyColumn.AutoIncrementSeed = 1
                keyColumn.AutoIncrementStep = 1
            End If
            ' Setting PrimaryKey makes the column unique and non-null, which Rows.Find relies on.
            ' It also makes DataAdapter.Fill update a loaded row that has the same key instead of
            ' adding a second copy.
            PrimaryKey = New DataColumn() {keyColumn}
        End Sub

        ''' <summary>
        ''' All names in one call share the given type. The columns take their ordinals in call
        ''' order after the key column, and a repeated name throws DuplicateNameException.
        ''' </summary>
        Protected Sub AddColumns(ByVal type As Type, ByVal ParamArray names() As String)
            For Each name As String In names
                Columns.Add(name, type)
            Next
        End Sub

        ''' <summary>
        ''' Rows.Count still includes rows marked Deleted until their changes are accepted, so
        ''' before a save this can be larger than the number of live rows.
        ''' </summary>
        Public ReadOnly Property Count As Integer
            Get
                Return Rows.Count
            End Get
        End Property
    End Class

    Public Class accountDataTable
        Inherits TypedTable

        Public Sub New()
            MyBase.New("account", "seq", True)
            AddColumns(GetType(String), "accounttype", "accountnumber", "sortcode", "accountname", "bankname", "address", "phone", "contactname", "url", "notes")
            AddColumns(GetType(Boolean), "default", "interestonoff")
            AddColumns(GetType(Decimal), "interestpercent")
            AddColumns(GetType(Integer), "forecolourcolour1", "backcolourcolour1")
            AddColumns(GetType(String), "forecolourcolour", "backcolourcolour")
        End Sub
    End Class

    ''' <summary>
    ''' Unlike the other tables, this one is keyed by a String with no counter. Each row must
    ''' therefore carry a distinct, non-null type, and a repeated type throws ConstraintException.
    ''' </summary>
    Public Class accounttypeDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("accounttype")
            PrimaryKey = New DataColumn() {Columns.Add("type", GetType(String))}
        End Sub
    End Class

    Public Class transactionsDataTable
        Inherits TypedTable

        Public Sub New()
            ' seq is not generated for transactions, so a row needs its seq before it is added.
            ' budget_trans rows refer to that value through link_trans_seq.
            MyBase.New("transactions", "seq", False)
            AddColumns(GetType(Decimal), "credit", "debit")
            AddColumns(GetType(Date), "date")
            AddColumns(GetType(Boolean), "checked")
            AddColumns(GetType(String), "description", "account")
            AddColumns(GetType(Decimal), "balance")
        End Sub

        ''' <summary>
        ''' Rows.Find searches on the seq primary key and gives Nothing when no row matches. The
        ''' cast holds because this table creates transactionsRow objects.
        ''' </summary>
        Public Function FindByseq(ByVal seq As Long) As transactionsRow
            Return CType(Rows.Find(seq), transactionsRow)
        End Function

        ''' <summary>
        ''' GetRowType and NewRowFromBuilder together make NewRow and Fill create transactionsRow
        ''' objects. Without them the rows would be plain DataRow and the cast in FindByseq would
        ''' throw.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(transactionsRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New transactionsRow(builder)
        End Function
    End Class

    Public Class budgetDataTable
        Inherits TypedTable

        Public Sub New()
            MyBase.New("budget", "seq", True)
            AddColumns(GetType(String), "description")
            AddColumns(GetType(Decimal), "amount")
            AddColumns(GetType(Boolean), "yesno")
        End Sub

        Public Function FindByseq(ByVal seq As Long) As budgetRow
            Return CType(Rows.Find(seq), budgetRow)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(budgetRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New budgetRow(builder)
        End Function
    End Class

    Public Class budget_transDataTable
        Inherits TypedTable

        Public Sub New()
            MyBase.New("budget_trans", "seq", True)
            AddColumns(GetType(Long), "link_trans_seq")
            AddColumns(GetType(String), "budget_desc")
            AddColumns(GetType(Decimal), "value")
        End Sub

        Public Function FindByseq(ByVal seq As Long) As budget_transRow
            Return CType(Rows.Find(seq), budget_transRow)
        End Function

        ''' <summary>
        ''' The allocation grid's empty new row, which Mono's grid adds to its list as soon as the row
        ''' is current, is not kept when an EndEdit commits it with no budget and no value.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            ' The base call runs first, so RowChanged handlers see the Add before the row goes.
            ' Delete on a row that was only added removes it outright, leaving nothing for the
            ' adapter to insert. A row with value 0 and no budget is kept, since 0 is not DBNull;
            ' a row goes only when both fields are null. The check runs only on Add.
            MyBase.OnRowChanged(e)
            If e.Action = DataRowAction.Add AndAlso IsDBNull(e.Row("budget_desc")) AndAlso IsDBNull(e.Row("value")) Then e.Row.Delete()
        End Sub

        Protected Overrides Function GetRowType() As Type
            Return GetType(budget_transRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New budget_transRow(builder)
        End Function
    End Class

    Public Class sorderDataTable
        Inherits TypedTable

        Public Sub New()
            ' soindex is this table's key, and soaccount is the child side of accountsorder,
            ' matched against account.bankname.
            MyBase.New("sorder", "soindex", True)
            AddColumns(GetType(String), "sodescription")
            AddColumns(GetType(Decimal), "soamountcredit", "soamountdebit")
            AddColumns(GetType(String), "budgetdescription", "sofrequency")
            AddColumns(GetType(Date), "sostartdate", "soenddate", "sonextdate")
            AddColumns(GetType(Boolean), "socurrent")
            AddColumns(GetType(String), "soaccount", "bondaccount")
        End Sub

        Public Function FindBysoindex(ByVal soindex As Long) As sorderRow
            Return CType(Rows.Find(soindex), sorderRow)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(sorderRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New sorderRow(builder)
        End Function
    End Class

    ''' <summary>
    ''' Like account, accounttype and motd, this table has no row type of its own. Its rows are
    ''' plain DataRow objects, and their values are read by column name.
    ''' </summary>
    Public Class passwordDataTable
        Inherits TypedTable

        Public Sub New()
            MyBase.New("password", "seq", True)
            AddColumns(GetType(Boolean), "passwordON")
            AddColumns(GetType(String), "password")
        End Sub
    End Class

    Public Class motdDataTable
        Inherits TypedTable

        Public Sub New()
            ' tipno is not generated, so each motd row must carry its own tipno when it is added.
            MyBase.New("motd", "tipno", False)
            AddColumns(GetType(String), "message")
        End Sub
    End Class

    Public Class transactionsRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The constructor is Friend, so rows are not built with New from outside the assembly.
        ''' Tables create them through NewRowFromBuilder when NewRow or Fill runs.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Public Class budgetRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Public Class budget_transRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Public Class sorderRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class
