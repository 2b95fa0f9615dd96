' Stand-in for the framework's business layer: a component that holds the rows of one table and a
' current row, fills them through the stand-in data layer and saves them back with parameterized SQL.
Imports MicroFour.StrataFrame.Data

Namespace MicroFour.StrataFrame.Business

    Public Class AfterSaveUndoEventArgs
        Inherits EventArgs
    End Class

    Public Class NavigatedEventArgs
        Inherits EventArgs
    End Class

    Public Enum BusinessCloneDataType
        ClearAndFillFromCompleteTable
    End Enum

    Public MustInherit Class BusinessLayer
        Inherits Component

        Private _table As New DataTable()
        Private _currentRowIndex As Integer = -1
        Private WithEvents _parentContainer As Form

        Public Event AfterSave(ByVal e As AfterSaveUndoEventArgs)
        Public Event Navigated(ByVal e As NavigatedEventArgs)
        Public Event ParentFormLoading()
        Public Event SetDefaultValues()

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>The table that holds the rows, and its key that the database gives.</summary>
        Protected MustOverride ReadOnly Property TableName As String
        Protected MustOverride ReadOnly Property PrimaryKeyField As String

        Public Property ParentContainer As Form
            Get
                Return _parentContainer
            End Get
            Set(ByVal value As Form)
                _parentContainer = value
            End Set
        End Property

        Public Property RetrieveConcurrencyRowHandler As [Delegate]
        Public Property SynchronizingObject As ISynchronizeInvoke

        Public ReadOnly Property CurrentDataTable As DataTable
            Get
                Return _table
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _table.Rows.Count
            End Get
        End Property

        Public ReadOnly Property CurrentRowIndex As Integer
            Get
                Return _currentRowIndex
            End Get
        End Property

        Public ReadOnly Property CurrentRow As DataRow
            Get
                Return If(_currentRowIndex < 0, Nothing, _table.Rows(_currentRowIndex))
            End Get
        End Property

        Default Public Property Item(ByVal fieldName As String) As Object
            Get
                Return CurrentRow(fieldName)
            End Get
            Set(ByVal value As Object)
                CurrentRow(fieldName) = value
            End Set
        End Property

        ''' <summary>Replaces the rows with those that the query gives; the first becomes current.</summary>
        Protected Sub FillDataTable(ByVal sql As String, ByVal ParamArray values() As Object)
            SetRows(DataLayer.GetDataTable(sql, values))
        End Sub

        Public Sub FillByPrimaryKey(ByVal primaryKey As Integer)
            FillDataTable("SELECT * FROM " & TableName & " WHERE " & PrimaryKeyField & " = @p0", primaryKey)
        End Sub

        Public Sub CopyDataFrom(ByVal data As DataTable, ByVal cloneType As BusinessCloneDataType)
            SetRows(data.Copy())
        End Sub

        Private Sub SetRows(ByVal table As DataTable)
            _table = table
            _currentRowIndex = If(table.Rows.Count > 0, 0, -1)
            RaiseEvent Navigated(New NavigatedEventArgs())
        End Sub

        ''' <summary>Adds a new row holding its fields' type defaults and makes it current.</summary>
        Public Sub Add()
            If _table.Columns.Count = 0 Then _table = DataLayer.GetDataTable("SELECT * FROM " & TableName & " WHERE 0 = 1")
            Dim row As DataRow = _table.NewRow()
            For Each column As DataColumn In _table.Columns
                row(column) = If(column.DataType Is GetType(String), String.Empty, Activator.CreateInstance(column.DataType))
            Next
            _table.Rows.Add(row)
            _currentRowIndex = _table.Rows.Count - 1
            RaiseEvent SetDefaultValues()
            RaiseEvent Navigated(New NavigatedEventArgs())
        End Sub

        Public Sub NavigateToPrimaryKey(ByVal primaryKey As Integer)
            For index As Integer = 0 To _table.Rows.Count - 1
                If CLng(_table.Rows(index)(PrimaryKeyField)) = primaryKey Then MoveTo(index) : Return
            Next
        End Sub

        Public Sub MovePrevious()
            If _currentRowIndex > 0 Then MoveTo(_currentRowIndex - 1)
        End Sub

        Public Sub MoveNext()
            If _currentRowIndex < _table.Rows.Count - 1 Then MoveTo(_currentRowIndex + 1)
        End Sub

        Private Sub MoveTo(ByVal index As Integer)
            _currentRowIndex = index
            RaiseEvent Navigated(New NavigatedEventArgs())
        End Sub

        ''' <summary>Writes the added and changed rows; new rows get the key that the database gave.</summary>
        Public Sub Save()
            Dim fields() As String = (From column As DataColumn In _table.Columns
                                      Where column.ColumnName <> PrimaryKeyField
                                      Select column.ColumnName).ToArray()
            For Each row As DataRow In _table.Rows
                Dim values As List(Of Object) = fields.Select(Function(field) row(field)).ToList()
                If row.RowState = DataRowState.Added Then
                    row(PrimaryKeyField) = DataLayer.ExecuteScalar(String.Format("INSERT INTO {0} ({1}) VALUES ({2}); SELECT last_insert_rowid();",
                        TableName, String.Join(", ", fields), String.Join(", ", fields.Select(Function(field, index) "@p" & index))), values.ToArray())
                ElseIf row.RowState = DataRowState.Modified Then
                    values.Add(row(PrimaryKeyField, DataRowVersion.Original))
                    DataLayer.ExecuteScalar(String.Format("UPDATE {0} SET {1} WHERE {2} = @p{3}", TableName,
                        String.Join(", ", fields.Select(Function(field, index) field & " = @p" & index)), PrimaryKeyField, fields.Length), values.ToArray())
                End If
            Next
            _table.AcceptChanges()
            RaiseEvent AfterSave(New AfterSaveUndoEventArgs())
        End Sub

        Private Sub ParentContainer_Load(ByVal sender As Object, ByVal e As EventArgs) Handles _parentContainer.Load
            RaiseEvent ParentFormLoading()
        End Sub

    End Class

End Namespace
