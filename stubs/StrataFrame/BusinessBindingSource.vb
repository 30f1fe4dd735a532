' Stand-in for the StrataFrame binding source: its list holds one BO item per row of its BusinessObject, read and
' written through the BO's own PropertyDescriptors, and its Position moves the BusinessObject's current row.
Namespace MicroFour.StrataFrame.Business

    Public Class BusinessBindingSource
        Inherits BindingSource

        Private _businessObject As BusinessLayer
        Private _list As BusinessObjectList

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property ParentForm As Form

        Public Property BusinessObject As BusinessLayer
            Get
                Return _businessObject
            End Get
            Set(ByVal value As BusinessLayer)
                _businessObject = value
                AddHandler value.DataChanged, AddressOf BusinessObject_DataChanged
                _list = New BusinessObjectList(value)
                DataSource = _list
            End Set
        End Property

        Private Sub BusinessObject_DataChanged()
            Dim index = _businessObject.CurrentRowIndex
            _list.Rebuild()
            Position = index
        End Sub

        Protected Overrides Sub OnPositionChanged(ByVal e As EventArgs)
            If _businessObject IsNot Nothing AndAlso Position >= 0 Then _businessObject.CurrentRowIndex = Position
            MyBase.OnPositionChanged(e)
        End Sub

    End Class

    Friend Class BusinessObjectList
        Inherits BindingList(Of BusinessLayer)
        Implements ITypedList

        Private ReadOnly _businessObject As BusinessLayer

        Public Sub New(ByVal businessObject As BusinessLayer)
            _businessObject = businessObject
            AllowNew = True
            Rebuild()
        End Sub

        Public Sub Rebuild()
            RaiseListChangedEvents = False
            Clear()
            For Each row In _businessObject.Rows
                Add(_businessObject.CreateItem(row))
            Next
            RaiseListChangedEvents = True
            ResetBindings()
        End Sub

        ''' <summary>Adds through the BO, which rebuilds this list; returns the new row's item.</summary>
        Protected Overrides Function AddNewCore() As Object
            _businessObject.Add()
            Return Me(_businessObject.CurrentRowIndex)
        End Function

        ''' <summary>Deletes the item's row through the BO, which rebuilds this list.</summary>
        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            _businessObject.CurrentRowIndex = index
            _businessObject.DeleteCurrentRow()
        End Sub

        Public Function GetItemProperties(ByVal listAccessors() As PropertyDescriptor) As PropertyDescriptorCollection Implements ITypedList.GetItemProperties
            Return New PropertyDescriptorCollection(_businessObject.FieldDescriptors.Values.ToArray())
        End Function

        Public Function GetListName(ByVal listAccessors() As PropertyDescriptor) As String Implements ITypedList.GetListName
            Return _businessObject.TableName
        End Function
    End Class

End Namespace
