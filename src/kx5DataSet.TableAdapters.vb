Option Strict Off
Option Explicit On

Namespace kx5DataSetTableAdapters

    '''<summary>
    '''The adapter shared by the 13 tables of kx5DataSet (s0 = issue, text primary key; s1 = draw, text or NULL).
    '''It reads and writes the table named by the subclass through ODBC, with the connection string
    '''"dortanixConnectionString" of the application configuration.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public MustInherit Class kxTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Names the database table that every command of this adapter targets. UpdateAll also uses
        ''' it to look up the DataTable in kx5DataSet, so a DataSet table must carry exactly this
        ''' name.
        ''' </summary>
        Private ReadOnly _tableName As String

        ''' <summary>
        ''' Built on first read of Adapter. The SELECT, INSERT, UPDATE and DELETE commands all share
        ''' one OdbcConnection object.
        ''' </summary>
        Private _adapter As Global.System.Data.Odbc.OdbcDataAdapter

        Private _clearBeforeFill As Boolean

        ''' <summary>
        ''' Each subclass passes its fixed table name here. ClearBeforeFill starts True, so by
        ''' default a Fill replaces the table's rows instead of adding to them.
        ''' </summary>
        Protected Sub New(ByVal tableName As String)
            MyBase.New
            Me._tableName = tableName
            Me.ClearBeforeFill = true
        End Sub

        ''' <summary>
        ''' Read by FillTable on every call. Set it to False before a Fill to keep the rows the
        ''' DataTable already holds.
        ''' </summary>
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property

        ''' <summary>
        ''' Friend so that TableAdapterManager.UpdateAll can match this adapter to its DataTable by
        ''' name.
        ''' </summary>
        Friend ReadOnly Property TableName() As String
            Get
                Return Me._tableName
            End Get
        End Property

        ''' <summary>
        ''' The first read builds the adapter and its commands; later reads return the same
        ''' instance. Dispose sets the field to Nothing, so a read after Dispose builds a fresh
        ''' adapter and a new connection.
        ''' </summary>
        Friend ReadOnly Property Adapter() As Global.System.Data.Odbc.OdbcDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property

        ''' <summary>
        ''' Reads the connection string from the application configuration each time it runs. The
        ''' connection is only created here, not opened: the DataAdapter's Fill and Update open a
        ''' closed connection for the call and close it again.
        ''' </summary>
        Private Sub InitAdapter()
            Dim connection As New Global.System.Data.Odbc.OdbcConnection(Global.System.Configuration.ConfigurationManager.ConnectionStrings("dortanixConnectionString").ConnectionString)
            ' Backquotes quote the table name as an identifier in the SQL dialect the ODBC driver
            ' accepts. The name is always one of the literals the subclass constructors pass.
            Dim t As String = "`" & Me._tableName & "`"
            Me._adapter = New Global.System.Data.Odbc.OdbcDataAdapter()
            ' There is no ORDER BY, so rows arrive in whatever order the database returns them.
            Me._adapter.SelectCommand = New Global.System.Data.Odbc.OdbcCommand("SELECT `s0`, `s1` FROM " & t, connection)
            ' ODBC binds parameters by position, not by name. The parameters must therefore be
            ' added in the same order as the ? markers in the command text.
            Me._adapter.InsertCommand = New Global.System.Data.Odbc.OdbcCommand("INSERT INTO " & t & " (`s0`, `s1`) VALUES (?, ?)", connection)
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("s0", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("s1", Global.System.Data.DataRowVersion.Current))
            ' SET writes s0 as well as s1, so an issue number can be changed. The WHERE clause
            ' finds the record under its old key. Example: a row edited from 1000001 to 1000002
            ' runs SET s0 = '1000002' with WHERE s0 = '1000001'.
            Me._adapter.UpdateCommand = New Global.System.Data.Odbc.OdbcCommand("UPDATE " & t & " SET `s0` = ?, `s1` = ? WHERE `s0` = ?", connection)
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("s0", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("s1", Global.System.Data.DataRowVersion.Current))
            ' This third parameter fills the WHERE marker. It takes the Original version, the key
            ' the record still has in the database.
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("s0", Global.System.Data.DataRowVersion.Original))
            ' A deleted DataRow has no Current version, so the key comes from its Original
            ' version.
            Me._adapter.DeleteCommand = New Global.System.Data.Odbc.OdbcCommand("DELETE FROM " & t & " WHERE `s0` = ?", connection)
            Me._adapter.DeleteCommand.Parameters.Add(NewParameter("s0", Global.System.Data.DataRowVersion.Original))
        End Sub

        ''' <summary>
        ''' Every parameter is typed VarChar, so both columns travel as text. SourceColumn maps the
        ''' parameter to the same-named DataRow column, and SourceVersion chooses the current or the
        ''' pre-edit value. A DBNull in s1 is sent as NULL.
        ''' </summary>
        Private Shared Function NewParameter(ByVal column As String, ByVal version As Global.System.Data.DataRowVersion) As Global.System.Data.Odbc.OdbcParameter
            Dim p As New Global.System.Data.Odbc.OdbcParameter(column, Global.System.Data.Odbc.OdbcType.VarChar)
            p.SourceColumn = column
            p.SourceVersion = version
            Return p
        End Function

        ''' <summary>
        ''' This is the common body behind each subclass's typed Fill. It returns what
        ''' DataAdapter.Fill reports, the number of rows added or refreshed.
        ''' </summary>
        Protected Function FillTable(ByVal dataTable As Global.System.Data.DataTable) As Integer
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Return Me.Adapter.Fill(dataTable)
        End Function

        ''' <summary>
        ''' All four commands share the SelectCommand's connection, so disposing it once frees the
        ''' connection for every command. When Adapter was never read, _adapter is Nothing and
        ''' nothing was created, so only the base Dispose runs.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If (disposing AndAlso (Not (Me._adapter) Is Nothing)) Then
                Me._adapter.SelectCommand.Connection.Dispose
                Me._adapter.Dispose
                Me._adapter = Nothing
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>
    ''' Each subclass only binds a table name and exposes a Fill that accepts just its own typed
    ''' DataTable. Callers cannot pass a table that belongs to another adapter.
    ''' </summary>
    Public Class k155TableAdapter
        Inherits kxTableAdapter
        Public Sub New()
            MyBase.New("k155")
        End Sub
        Public Function Fill(ByVal dataTable As kx5DataSet.k155DataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function
    End Class

    Public Class kbjTableAdapter
        Inherits kxTableAdapter
        Public Sub New()
            MyBase.New("kbj")
        End Sub
        Public Function Fill(ByVal dataTable As kx5DataSet.kbjDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function
    End Class

    Public Class kgdTableAdapter
        Inherits kxTableAdapter
        Public Sub New()
            MyBase.New("kgd")
        End Sub
        Public Function Fill(ByVal dataTable As kx5DataSet.kgdDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function
    End Class

    Public Class kgxTableAdapter
        Inherits kxTableAdapter
        Public Sub New()
            MyBase.New("kgx")
        End Sub
        Public Function Fill(ByVal dataTable As kx5DataSet.kgxDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function
    End Class

    Public Class khbTableAdapter
        Inherits kxTableAdapter
        Public Sub New()
            MyBase.New("khb")
        End Sub
        Public Function Fill(ByVal dataTable As kx5DataSet.khbDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function
    End Class

    Public Class kjsTableAdapter
        Inherits kxTableAdapter
        Public Sub New()
            MyBase.New("kjs")
        End Sub
        Public Function Fill(ByVal dataTable As kx5DataSet.kjsDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function
    End Class

    Public Class kjxTableAdapter
        Inherits kxTableAdapter
        Public Sub New()
            MyBase.New("kjx")
        End Sub
        Public Function Fill(ByVal dataTable As kx5DataSet.kjxDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function
    End Class

    Public Class ksdTableAdapter
        Inherits kxTableAdapter
        Public Sub New()
            MyBase.New("ksd")
        End Sub
        Public Function Fill(ByVal dataTable As kx5DataSet.ksdDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function
    End Class

    Public Class kshTableAdapter
        Inherits kxTableAdapter
        Public Sub New()
            MyBase.New("ksh")
        End Sub
        Public Function Fill(ByVal dataTable As kx5DataSet.kshDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function
    End Class

    Public Class ksxTableAdapter
        Inherits kxTableAdapter
        Public Sub New()
            MyBase.New("ksx")
        End Sub
        Public Function Fill(ByVal dataTable As kx5DataSet.ksxDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function
    End Class

    Public Class ktjTableAdapter
        Inherits kxTableAdapter
        Public Sub New()
            MyBase.New("ktj")
        End Sub
        Public Function Fill(ByVal dataTable As kx5DataSet.ktjDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function
    End Class

    Public Class klnTableAdapter
        Inherits kxTableAdapter
        Public Sub New()
            MyBase.New("kln")
        End Sub
        Public Function Fill(ByVal dataTable As kx5DataSet.klnDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function
    End Class

    Public Class khebeiTableAdapter
        Inherits kxTableAdapter
        Public Sub New()
            MyBase.New("khebei")
        End Sub
        Public Function Fill(ByVal dataTable As kx5DataSet.khebeiDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function
    End Class

    '''<summary>
    '''Writes the changes of kx5DataSet through the table adapters that are set (Nothing = table skipped).
    '''Each written row is accepted as it is written (the adapters' AcceptChangesDuringUpdate), so when a
    '''write fails the rows already written stay accepted and the rest stay pending. There is no
    '''transaction, so BackupDataSetBeforeUpdate is kept for the designer only.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TableAdapterManager
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Both options run deleted rows last. They differ only in whether added rows or modified
        ''' rows are written first.
        ''' </summary>
        Public Enum UpdateOrderOption
            InsertUpdateDelete = 0
            UpdateInsertDelete = 1
        End Enum

        ''' <summary>
        ''' No value is assigned, so it starts as 0, which is InsertUpdateDelete.
        ''' </summary>
        Private _updateOrder As UpdateOrderOption

        Private _backupDataSetBeforeUpdate As Boolean

        ''' <summary>
        ''' Each adapter field stays Nothing until it is assigned. UpdateAll skips the table of an
        ''' unset adapter, so that table's changes remain pending and the DataSet keeps HasChanges
        ''' True.
        ''' </summary>
        Private _k155TableAdapter As k155TableAdapter
        Private _kbjTableAdapter As kbjTableAdapter
        Private _kgdTableAdapter As kgdTableAdapter
        Private _kgxTableAdapter As kgxTableAdapter
        Private _khbTableAdapter As khbTableAdapter
        Private _kjsTableAdapter As kjsTableAdapter
        Private _kjxTableAdapter As kjxTableAdapter
        Private _ksdTableAdapter As ksdTableAdapter
        Private _kshTableAdapter As kshTableAdapter
        Private _ksxTableAdapter As ksxTableAdapter
        Private _ktjTableAdapter As ktjTableAdapter
        Private _klnTableAdapter As klnTableAdapter
        Private _khebeiTableAdapter As khebeiTableAdapter

        Public Property UpdateOrder() As UpdateOrderOption
            Get
                Return Me._updateOrder
            End Get
            Set
                Me._updateOrder = value
            End Set
        End Property

        Public Property BackupDataSetBeforeUpdate() As Boolean
            Get
                Return Me._backupDataSetBeforeUpdate
            End Get
            Set
                Me._backupDataSetBeforeUpdate = value
            End Set
        End Property

        Public Property k155TableAdapter() As k155TableAdapter
            Get
                Return Me._k155TableAdapter
            End Get
            Set
                Me._k155TableAdapter = value
            End Set
        End Property

        Public Property kbjTableAdapter() As kbjTableAdapter
            Get
                Return Me._kbjTableAdapter
            End Get
            Set
                Me._kbjTableAdapter = value
            End Set
        End Property

        Public Property kgdTableAdapter() As kgdTableAdapter
            Get
                Return Me._kgdTableAdapter
            End Get
            Set
                Me._kgdTableAdapter = value
            End Set
        End Property

        Public Property kgxTableAdapter() As kgxTableAdapter
            Get
                Return Me._kgxTableAdapter
            End Get
            Set
                Me._kgxTableAdapter = value
            End Set
        End Property

        Public Property khbTableAdapter() As khbTableAdapter
            Get
                Return Me._khbTableAdapter
            End Get
            Set
                Me._khbTableAdapter = value
            End Set
        End Property

        Public Property kjsTableAdapter() As kjsTableAdapter
            Get
                Return Me._kjsTableAdapter
            End Get
            Set
                Me._kjsTableAdapter = value
            End Set
        End Property

        Public Property kjxTableAdapter() As kjxTableAdapter
            Get
                Return Me._kjxTableAdapter
            End Get
            Set
                Me._kjxTableAdapter = value
            End Set
        End Property

        Public Property ksdTableAdapter() As ksdTableAdapter
            Get
                Return Me._ksdTableAdapter
            End Get
            Set
                Me._ksdTableAdapter = value
            End Set
        End Property

        Public Property kshTableAdapter() As kshTableAdapter
            Get
                Return Me._kshTableAdapter
            End Get
            Set
                Me._kshTableAdapter = value
            End Set
        End Property

        Public Property ksxTableAdapter() As ksxTableAdapter
            Get
                Return Me._ksxTableAdapter
            End Get
            Set
                Me._ksxTableAdapter = value
            End Set
        End Property

        Public Property ktjTableAdapter() As ktjTableAdapter
            Get
                Return Me._ktjTableAdapter
            End Get
            Set
                Me._ktjTableAdapter = value
            End Set
        End Property

        Public Property klnTableAdapter() As klnTableAdapter
            Get
                Return Me._klnTableAdapter
            End Get
            Set
                Me._klnTableAdapter = value
            End Set
        End Property

        Public Property khebeiTableAdapter() As khebeiTableAdapter
            Get
                Return Me._khebeiTableAdapter
            End Get
            Set
                Me._khebeiTableAdapter = value
            End Set
        End Property

        '''<summary>
        '''Writes the added, modified and deleted rows of every table whose adapter is set, in UpdateOrder,
        '''and returns the number of rows written.
        '''</summary>
        Public Function UpdateAll(ByVal dataSet As kx5DataSet) As Integer
            ' A Nothing DataSet fails at once with ArgumentNullException, before any adapter is
            ' touched.
            If (dataSet Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dataSet")
            End If
            ' With no pending changes the method returns 0. It builds no adapter and opens no
            ' connection.
            If (dataSet.HasChanges = false) Then
                Return 0
            End If
            ' The order of this array fixes the order in which tables are written within each row
            ' state. Unset entries stay Nothing and are filtered out in the loop below.
            Dim adapters() As kxTableAdapter = New kxTableAdapter() {Me._k155TableAdapter, Me._kbjTableAdapter, Me._kgdTableAdapter, Me._kgxTableAdapter, Me._khbTableAdapter, Me._kjsTableAdapter, Me._kjxTableAdapter, Me._ksdTableAdapter, Me._kshTableAdapter, Me._ksxTableAdapter, Me._ktjTableAdapter, Me._klnTableAdapter, Me._khebeiTableAdapter}
            Dim states() As Global.System.Data.DataViewRowState
            ' States form the outer loop and tables the inner loop. Every table's rows of one
            ' state are therefore written before any row of the next state. Example: with the
            ' default order, an added row in kbj is written before a modified row in k155.
            If (Me.UpdateOrder = UpdateOrderOption.UpdateInsertDelete) Then
                states = New Global.System.Data.DataViewRowState() {Global.System.Data.DataViewRowState.ModifiedCurrent, Global.System.Data.DataViewRowState.Added, Global.System.Data.DataViewRowState.Deleted}
            Else
                states = New Global.System.Data.DataViewRowState() {Global.System.Data.DataViewRowState.Added, Global.System.Data.DataViewRowState.ModifiedCurrent, Global.System.Data.DataViewRowState.Deleted}
            End If
            Dim result As Integer = 0
            For Each state As Global.System.Data.DataViewRowState In states
                For Each adapter As kxTableAdapter In adapters
                    If (Not (adapter) Is Nothing) Then
                        ' The row array is selected again for each state pass. An added row
                        ' accepted in the first pass is then Unchanged, so it is not selected
                        ' again as modified. This needs a table in the DataSet whose name equals
                        ' adapter.TableName.
                        Dim rows() As Global.System.Data.DataRow = dataSet.Tables(adapter.TableName).Select(Nothing, Nothing, state)
                        If (0 < rows.Length) Then
                            ' Reading adapter.Adapter builds that adapter on first use. Update
                            ' returns the number of rows it wrote. An UPDATE or DELETE that
                            ' matches no record raises DBConcurrencyException, which ends
                            ' UpdateAll with the rows already written accepted.
                            result = (result + adapter.Adapter.Update(rows))
                        End If
                    End If
                Next
            Next
            ' The total counts written rows across all tables and all three states.
            Return result
        End Function
    End Class
End Namespace
