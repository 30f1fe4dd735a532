' Stand-in for the StrataFrame business layer. In place of SQL Server its data layer keeps each database in a DataSet
' XML file named after the BO's Database, in the program's folder.
Namespace MicroFour.StrataFrame.Business

    <Serializable()>
    Public MustInherit Class BusinessLayer
        Inherits Component

        Private _table As DataTable
        Private _fixedRow As DataRow
        Private _rowIndex As Integer
        Private _editingState As BusinessEditingState
        Private _parentContainer As ContainerControl

        Public Event EditingStateChanged(ByVal e As EditingStateChangedEventArgs)
        Public Event ParentFormLoading()
        Public Event CheckRulesOnCurrentRow(ByVal e As CheckRulesEventArgs)
        Public Event SetDefaultValues()
        ''' <summary>Raised when the rows are filled, copied, added, deleted, saved or undone.</summary>
        Friend Event DataChanged()
        ''' <summary>Raised when the current row moves.</summary>
        Friend Event Navigated()

        Protected Sub New()
        End Sub

        Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)
        End Sub

        ''' <summary>
        ''' Stored only: Save in this stub never checks these fields, unlike StrataFrame, which
        ''' breaks a rule for each required field left empty.
        ''' </summary>
        Public Overridable Property RequiredFields As RequiredFieldsCollection
        Public Overridable Property ParentRelationship As IBusinessParentRelationship
        Public Property SynchronizingObject As ISynchronizeInvoke
        Protected MustOverride ReadOnly Property AllFieldNames As String
        Public MustOverride ReadOnly Property Database As String
        Public MustOverride ReadOnly Property PrimaryKeyFields As String()
        Public MustOverride ReadOnly Property TableName As String
        Public MustOverride ReadOnly Property TableSchema As String
        Public MustOverride ReadOnly Property AllFieldsList As List(Of String)
        Public MustOverride ReadOnly Property FieldDbTypes As Dictionary(Of String, DbType)
        Public MustOverride ReadOnly Property FieldEnums As BusinessLayerFieldEnumDictionary
        Public MustOverride ReadOnly Property FieldLengths As Dictionary(Of String, Integer)
        Public MustOverride ReadOnly Property FieldNativeDbTypes As Dictionary(Of String, Integer)
        Public MustOverride ReadOnly Property FieldPermissionKeys As Dictionary(Of String, String)
        Protected MustOverride ReadOnly Property AreCustomDescriptorsEvaluated As Boolean
        Protected MustOverride ReadOnly Property PropertyDescriptors As PropertyDescriptorDictionary
        Protected MustOverride Function CreateTableSchema() As DataColumn()
        Public MustOverride Function GetFieldEnumType() As Type
        Protected MustOverride Function CreateNewFieldSecurityEventArgs(ByVal Field As System.Enum, ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As MicroFour.StrataFrame.Security.PermissionInfo) As CheckFieldSecurityEventArgsBase
        Protected MustOverride Sub OnCheckFieldSecurity(ByVal e As CheckFieldSecurityEventArgsBase)

        ''' <summary>Set to a form, the BO raises ParentFormLoading when that form loads.</summary>
        Public Property ParentContainer As ContainerControl
            Get
                Return _parentContainer
            End Get
            Set(ByVal value As ContainerControl)
                _parentContainer = value
                Dim form = TryCast(value, Form)
                If form IsNot Nothing Then AddHandler form.Load, Sub() RaiseEvent ParentFormLoading()
            End Set
        End Property

        Public ReadOnly Property EditingState As BusinessEditingState
            Get
                Return _editingState
            End Get
        End Property

        ''' <summary>The row at the BO's current position; an item made for a binding source stays at its own row.</summary>
        Public ReadOnly Property CurrentRow As DataRow
            Get
                If _fixedRow IsNot Nothing Then Return _fixedRow
                Return Rows(_rowIndex)
            End Get
        End Property

        Private ReadOnly Property Table As DataTable
            Get
                If _table Is Nothing Then
                    _table = New DataTable(TableName)
                    _table.Columns.AddRange(CreateTableSchema())
                    _table.PrimaryKey = PrimaryKeyFields.Select(Function(f) _table.Columns(f)).ToArray()
                    ' Rows not yet stored get temporary keys below zero; Save gives them the next unused key.
                    _table.PrimaryKey(0).AutoIncrement = True
                    _table.PrimaryKey(0).AutoIncrementSeed = -1
                    _table.PrimaryKey(0).AutoIncrementStep = -1
                End If
                Return _table
            End Get
        End Property

        ''' <summary>The rows that are not deleted, in table order.</summary>
        Friend ReadOnly Property Rows As DataRow()
            Get
                Return Table.Rows.Cast(Of DataRow)().Where(Function(r) r.RowState <> DataRowState.Deleted).ToArray()
            End Get
        End Property

        Friend ReadOnly Property Count As Integer
            Get
                Return Rows.Length
            End Get
        End Property

        Friend Property CurrentRowIndex As Integer
            Get
                Return _rowIndex
            End Get
            Set(ByVal value As Integer)
                If value = _rowIndex Then Return
                _rowIndex = value
                RaiseEvent Navigated()
            End Set
        End Property

        Friend ReadOnly Property FieldDescriptors As PropertyDescriptorDictionary
            Get
                Return PropertyDescriptors
            End Get
        End Property

        ''' <summary>A new BO of this type that shares this BO's table, fixed at the given row.</summary>
        Friend Function CreateItem(ByVal row As DataRow) As BusinessLayer
            Dim item = CType(Activator.CreateInstance(Me.GetType()), BusinessLayer)
            item._table = Table
            item._fixedRow = row
            Return item
        End Function

        Private ReadOnly Property DatabaseFile As String
            Get
                Return Path.Combine(Application.StartupPath, Database & ".xml")
            End Get
        End Property

        ''' <summary>Reads a table of the database file into a table of this BO's schema.</summary>
        Private Function ReadDatabase(ByVal name As String) As DataTable
            Dim stored = Table.Clone()
            stored.TableName = name
            Dim data As New DataSet(Database)
            data.Tables.Add(stored)
            data.ReadXml(DatabaseFile, XmlReadMode.IgnoreSchema)
            data.AcceptChanges()
            Return stored
        End Function

        ''' <summary>Takes SELECT [TOP n] * FROM table: this BO's rows become the first n rows of that table.</summary>
        Protected Sub FillDataTable(ByVal sql As String)
            ' Any other statement, such as one with a WHERE clause or a column list, throws
            ' NotSupportedException here, whereas StrataFrame sends the command to the database.
            Dim query = Regex.Match(sql, "^\s*SELECT\s+(?:TOP\s+(\d+)\s+)?\*\s+FROM\s+\[?(\w+)\]?\s*$", RegexOptions.IgnoreCase)
            If Not query.Success Then Throw New NotSupportedException("The XML data layer does not support: " & sql)
            Dim stored = ReadDatabase(query.Groups(2).Value)
            Dim top = If(query.Groups(1).Success, CInt(query.Groups(1).Value), stored.Rows.Count)
            Table.Clear()
            For Each row In stored.Rows.Cast(Of DataRow)().Take(top)
                Table.ImportRow(row)
            Next
            _rowIndex = 0
            RaiseEvent DataChanged()
        End Sub

        Public Sub CopyDataFrom(ByVal source As BusinessLayer, ByVal copyType As BusinessCloneDataType)
            ' The copyType argument is ignored, so every row of the source table is copied
            ' whatever type is passed, unlike StrataFrame, where the copy type chooses which rows
            ' are taken and whether the table is cleared first.
            Dim copy = source.Table.Copy()
            Table.Clear()
            For Each row As DataRow In copy.Rows
                Table.ImportRow(row)
            Next
            _rowIndex = 0
            RaiseEvent DataChanged()
        End Sub

        Private Sub SetEditingState(ByVal state As BusinessEditingState)
            If state = _editingState Then Return
            _editingState = state
            RaiseEvent EditingStateChanged(New EditingStateChangedEventArgs(state))
        End Sub

        Public Sub Add()
            Dim row = Table.NewRow()
            For Each column As DataColumn In Table.Columns
                If Not column.AutoIncrement Then row(column) = If(column.DataType Is GetType(String), "", Activator.CreateInstance(column.DataType))
            Next
            Table.Rows.Add(row)
            _rowIndex = Count - 1
            RaiseEvent SetDefaultValues()
            RaiseEvent DataChanged()
            SetEditingState(BusinessEditingState.Adding)
        End Sub

        Public Sub Edit()
            SetEditingState(BusinessEditingState.Editing)
        End Sub

        ''' <summary>Checks the rules on the current row, then writes the added, changed and deleted rows to the database file.</summary>
        Public Sub Save()
            If Count > 0 Then
                ' When a rule breaks, this stub returns without writing or reporting anything,
                ' whereas StrataFrame's Save gives the caller a result saying that the save
                ' failed.
                CurrentRow.ClearErrors()
                RaiseEvent CheckRulesOnCurrentRow(New CheckRulesEventArgs())
                If CurrentRow.HasErrors Then Return
            End If
            Dim stored = ReadDatabase(TableName)
            Dim key = Table.PrimaryKey(0).ColumnName
            Dim nextKey = stored.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(key))).DefaultIfEmpty(0).Max() + 1
            For Each row As DataRow In Table.Rows
                Select Case row.RowState
                    Case DataRowState.Added
                        row(key) = nextKey
                        nextKey += 1
                        stored.ImportRow(row)
                    Case DataRowState.Modified
                        stored.Rows.Find(row(key)).ItemArray = row.ItemArray
                    Case DataRowState.Deleted
                        stored.Rows.Find(row(key, DataRowVersion.Original)).Delete()
                End Select
            Next
            stored.DataSet.WriteXml(DatabaseFile)
            Table.AcceptChanges()
            RaiseEvent DataChanged()
            SetEditingState(BusinessEditingState.Idle)
        End Sub

        Public Sub Undo()
            Table.RejectChanges()
            _rowIndex = Math.Max(Math.Min(_rowIndex, Count - 1), 0)
            RaiseEvent DataChanged()
            SetEditingState(BusinessEditingState.Idle)
        End Sub

        Public Sub DeleteCurrentRow()
            CurrentRow.Delete()
            _rowIndex = Math.Max(Math.Min(_rowIndex, Count - 1), 0)
            RaiseEvent DataChanged()
        End Sub

        Protected Sub AddBrokenRule(ByVal field As System.Enum, ByVal errorMessage As String)
            AddBrokenRule(field.ToString(), errorMessage)
        End Sub

        Protected Sub AddBrokenRule(ByVal fieldName As String, ByVal errorMessage As String)
            CurrentRow.SetColumnError(fieldName, errorMessage)
        End Sub

        Protected Sub AddBrokenRuleByKey(ByVal field As System.Enum, ByVal errorMessageKey As String)
            AddBrokenRule(field.ToString(), errorMessageKey)
        End Sub

        Protected Sub AddBrokenRuleByKey(ByVal fieldName As String, ByVal errorMessageKey As String)
            ' The key itself becomes the error message here, unlike StrataFrame, which looks up
            ' the message text for the key in its localization data.
            AddBrokenRule(fieldName, errorMessageKey)
        End Sub

    End Class

End Namespace
