' Stand-in for the StrataFrame library's small business and security types, as CustomersBO and MyForm use them.
Namespace MicroFour.StrataFrame.Business

    Public Enum BusinessEditingState
        Idle
        Editing
        Adding
    End Enum

    Public Enum BusinessCloneDataType
        ClearAndFillFromCompleteTable
    End Enum

    Public Class EditingStateChangedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal state As BusinessEditingState)
            EditingState = state
        End Sub

        Public ReadOnly Property EditingState As BusinessEditingState
    End Class

    Public Class CheckRulesEventArgs
        Inherits EventArgs
    End Class

    Public Class BusinessLayerException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class RequiredFieldsCollection
    End Class

    Public Interface IBusinessParentRelationship
    End Interface

    Public Class BusinessLayerFieldEnumDictionary
        Inherits Dictionary(Of String, System.Enum)

        Public Sub New(ByVal capacity As Integer)
            MyBase.New(capacity)
        End Sub
    End Class

    Public Class PropertyDescriptorDictionary
        Inherits Dictionary(Of String, PropertyDescriptor)

        Public Sub New(ByVal capacity As Integer)
            MyBase.New(capacity)
        End Sub
    End Class

    ''' <summary>A PropertyDescriptor named after a field; the BO's generated subclass reads and writes the value.</summary>
    Public MustInherit Class FieldPropertyDescriptor(Of T)
        Inherits PropertyDescriptor

        Public Sub New(ByVal field As T, ByVal fieldType As Type)
            MyBase.New(field.ToString(), Nothing)
            Me.Field = field
            _fieldType = fieldType
        End Sub

        Private ReadOnly _fieldType As Type

        Public ReadOnly Property Field As T

        Public Overrides ReadOnly Property PropertyType As Type
            Get
                Return _fieldType
            End Get
        End Property

        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides Function CanResetValue(ByVal component As Object) As Boolean
            Return False
        End Function

        Public Overrides Sub ResetValue(ByVal component As Object)
        End Sub

        Public Overrides Function ShouldSerializeValue(ByVal component As Object) As Boolean
            Return False
        End Function
    End Class

    Public Class CheckFieldSecurityEventArgsBase
        Inherits EventArgs
    End Class

    Public Class CheckFieldSecurityEventArgs(Of T)
        Inherits CheckFieldSecurityEventArgsBase

        ''' <summary>
        ''' All four arguments are dropped in this stub, so a handler of the security check gets
        ''' none of them, unlike StrataFrame's event args, which hand the field and permission to
        ''' the handler.
        ''' </summary>
        Public Sub New(ByVal field As System.Enum, ByVal customField As String, ByVal permissionKey As String, ByVal perm As MicroFour.StrataFrame.Security.PermissionInfo)
        End Sub
    End Class

End Namespace

Namespace MicroFour.StrataFrame.Security

    Public Class PermissionInfo
    End Class

End Namespace
