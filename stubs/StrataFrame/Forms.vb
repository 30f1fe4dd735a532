' Stand-in for the StrataFrame library's Windows Forms types: the maintenance form and its toolstrip, the bound
' textbox, the tab order controller, and controls that only add plain stored settings to their WinForms kind.
Imports MicroFour.StrataFrame.Business

Namespace MicroFour.StrataFrame.UI.Windows.Forms

    <AttributeUsage(AttributeTargets.Property)>
    Public Class BusinessFieldDisplayInEditorAttribute
        Inherits Attribute
    End Class

    ''' <summary>
    ''' A form whose Add, Edit, Save, Undo and Delete act on its PrimaryBusinessObject. Add, Save, Undo and Delete first
    ''' commit a cell edit in progress in the form's grids, so that they act on what the grid shows.
    ''' </summary>
    Public Class StandardForm
        Inherits Form

        Public Property PrimaryBusinessObject As BusinessLayer

        Public Sub Add()
            EndEdits(Me)
            PrimaryBusinessObject.Add()
        End Sub

        Public Sub Edit()
            PrimaryBusinessObject.Edit()
        End Sub

        Public Sub Save()
            EndEdits(Me)
            PrimaryBusinessObject.Save()
        End Sub

        Public Sub Undo()
            EndEdits(Me)
            PrimaryBusinessObject.Undo()
        End Sub

        Public Sub Delete()
            EndEdits(Me)
            PrimaryBusinessObject.DeleteCurrentRow()
        End Sub

        Private Shared Sub EndEdits(ByVal parent As Control)
            For Each child As Control In parent.Controls
                If TypeOf child Is DataGridView Then CType(child, DataGridView).EndEdit()
                EndEdits(child)
            Next
        End Sub
    End Class

    ''' <summary>New, Edit, Delete, Save and Undo buttons for the StandardForm that holds the strip.</summary>
    Public Class MaintenanceFormToolStrip
        Inherits ToolStrip

        Public Sub New()
            MyBase.New(New ToolStripItem() {})
            Items.Add("New", Nothing, Sub() HostForm.Add())
            Items.Add("Edit", Nothing, Sub() HostForm.Edit())
            Items.Add("Delete", Nothing, Sub() HostForm.Delete())
            Items.Add("Save", Nothing, Sub() HostForm.Save())
            Items.Add("Undo", Nothing, Sub() HostForm.Undo())
        End Sub

        Private ReadOnly Property HostForm As StandardForm
            Get
                Return CType(FindForm(), StandardForm)
            End Get
        End Property

        Public Property ParentContainer As ContainerControl
        Public Property UseAlternateThemeColors As Boolean
    End Class

    ''' <summary>Shows a field of its BusinessObject's current row and writes what the user types back to it.</summary>
    Public Class Textbox
        Inherits System.Windows.Forms.TextBox

        Private _businessObject As BusinessLayer
        Private _showing As Boolean

        Public Property BindingField As String
        Public Property BindingEditable As Boolean
        Public Property BusinessObjectEvaluated As Boolean

        Public Property BusinessObject As BusinessLayer
            Get
                Return _businessObject
            End Get
            Set(ByVal value As BusinessLayer)
                _businessObject = value
                AddHandler value.DataChanged, AddressOf ShowField
                AddHandler value.Navigated, AddressOf ShowField
            End Set
        End Property

        Private Sub ShowField()
            _showing = True
            Text = If(_businessObject.Count = 0, "", CStr(_businessObject.FieldDescriptors(BindingField).GetValue(_businessObject)))
            _showing = False
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If Not _showing AndAlso _businessObject IsNot Nothing AndAlso _businessObject.Count > 0 Then
                _businessObject.FieldDescriptors(BindingField).SetValue(_businessObject, Text)
            End If
            MyBase.OnTextChanged(e)
        End Sub
    End Class

    ''' <summary>
    ''' Controls given an order of 0 or more form one tab order across containers: Tab and Shift+Tab in one of them
    ''' move the focus to the next or previous one, wrapping. A container is entered at its first focusable child.
    ''' </summary>
    Public Class TabOrderController
        Inherits Component

        Private ReadOnly _order As New Dictionary(Of Control, Integer)

        Public Sub SetTabOrder(ByVal control As Control, ByVal order As Integer)
            If order < 0 Then Return
            _order(control) = order
            AddHandler control.PreviewKeyDown, AddressOf Control_PreviewKeyDown
            AddHandler control.KeyDown, AddressOf Control_KeyDown
        End Sub

        Private Sub Control_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs)
            If e.KeyCode = Keys.Tab AndAlso Not e.Control Then e.IsInputKey = True
        End Sub

        Private Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode <> Keys.Tab OrElse e.Control Then Return
            e.Handled = True
            Dim ordered = _order.OrderBy(Function(p) p.Value).Select(Function(p) p.Key).ToList()
            Dim index = ordered.IndexOf(CType(sender, Control))
            For i = 1 To ordered.Count - 1
                If Enter(ordered((index + If(e.Shift, ordered.Count - i, i)) Mod ordered.Count)) Then Return
            Next
        End Sub

        ''' <summary>Focuses the control, or a container's first focusable child; False when the focus did not get there.</summary>
        Private Shared Function Enter(ByVal target As Control) As Boolean
            Dim focusable = If(target.HasChildren, target.Controls.Cast(Of Control)().OrderBy(Function(c) c.TabIndex).FirstOrDefault(Function(c) c.CanFocus), target)
            If focusable Is Nothing OrElse Not focusable.CanFocus Then Return False
            focusable.Focus()
            Return target.ContainsFocus
        End Function
    End Class

    ''' <summary>A panel docked as the form's header.</summary>
    Public Class GradientFormHeader
        Inherits Panel

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property ParentContainer As ContainerControl
        Public Property PropertyToLocalize As String
    End Class

    Public Class Label
        Inherits System.Windows.Forms.Label

        Public Property ParentContainer As ContainerControl
        Public Property IgnoreManageReadOnlyState As Boolean
    End Class

    Public Class GroupBox
        Inherits System.Windows.Forms.GroupBox

        Public Property ParentContainer As ContainerControl
        Public Property IgnoreManageReadOnlyState As Boolean

        ''' <summary>
        ''' A Leave handler that moves the focus has the last word, as in .NET: Mono finishes its own focus change after
        ''' the handler, so the handler's choice is focused again once that is done. A box that is being removed has no
        ''' container, and nothing to keep.
        ''' </summary>
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            Dim container = GetContainerControl()
            Dim focusing = container?.ActiveControl
            MyBase.OnLeave(e)
            Dim chosen = container?.ActiveControl
            If chosen IsNot focusing AndAlso chosen IsNot Nothing Then BeginInvoke(New Action(Sub() chosen.Focus()))
        End Sub
    End Class

    Public Class TabControl
        Inherits System.Windows.Forms.TabControl

        Public Property ParentContainer As ContainerControl
    End Class

    Public Class TabPage
        Inherits System.Windows.Forms.TabPage

        Public Property ParentContainer As ContainerControl
    End Class

End Namespace
