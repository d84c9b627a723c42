' Stand-in for the control arrays of Microsoft.VisualBasic.Compatibility (the VB6 upgrade support
' library, not available under Mono): BaseControlArray and the LabelArray, TextBoxArray,
' ComboBoxArray and RadioButtonArray the form designers create. An array holds its members by a
' Short index; the events the program handles on an array are raised, with the member as sender,
' whenever a member raises them.
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>
    ''' An indexed store of objects (VB6 control array). A subclass gives the typed Item, says which
    ''' objects it holds (CanHold) and which member events it forwards (HookUpControl and
    ''' UnhookControl, called when an object joins or leaves the array).
    ''' </summary>
    Public MustInherit Class BaseControlArray
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _items As New SortedList(Of Short, Object)()

        Protected Sub New(ByVal Container As IContainer)
            If Container IsNot Nothing Then Container.Add(Me)
        End Sub

        ''' <summary>Puts o into the array at index (moving it if it already had another index).</summary>
        Public Sub SetIndex(ByVal o As Object, ByVal Index As Short)
            If o Is Nothing OrElse Not CanHold(o) Then
                Throw New ArgumentException("This control array cannot hold " & If(o Is Nothing, "Nothing", o.GetType().Name) & ".", "o")
            End If
            Dim oldPos As Integer = _items.IndexOfValue(o)
            If oldPos >= 0 Then
                If _items.Keys(oldPos) = Index Then Return
                _items.RemoveAt(oldPos)
                UnhookControl(o)
            End If
            Dim previous As Object = Nothing
            If _items.TryGetValue(Index, previous) Then
                _items.Remove(Index)
                UnhookControl(previous)
            End If
            _items.Add(Index, o)
            HookUpControl(o)
        End Sub

        ''' <summary>The index of o in the array.</summary>
        Public Function GetIndex(ByVal o As Object) As Short
            Dim pos As Integer = _items.IndexOfValue(o)
            If pos < 0 Then Throw New ArgumentException("The object is not a member of this control array.", "o")
            Return _items.Keys(pos)
        End Function

        ''' <summary>The highest index in use (-1 when the array is empty).</summary>
        Public Function UBound() As Short
            If _items.Count = 0 Then Return -1
            Return _items.Keys(_items.Count - 1)
        End Function

        ''' <summary>The lowest index in use (0 when the array is empty).</summary>
        Public Function LBound() As Short
            If _items.Count = 0 Then Return 0
            Return _items.Keys(0)
        End Function

        ''' <summary>The number of members.</summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return _items.Count
            End Get
        End Property

        ''' <summary>The member at index; an error if there is none.</summary>
        Protected Function BaseGetItem(ByVal Index As Short) As Object
            Dim o As Object = Nothing
            If Not _items.TryGetValue(Index, o) Then
                Throw New IndexOutOfRangeException("Control array element " & Index & " doesn't exist.")
            End If
            Return o
        End Function

        ''' <summary>Whether o is of the kind this array holds.</summary>
        Protected Overridable Function CanHold(ByVal o As Object) As Boolean
            Return True
        End Function

        ''' <summary>Called when o joins the array: attach the member events to forward.</summary>
        Protected Overridable Sub HookUpControl(ByVal o As Object)
        End Sub

        ''' <summary>Called when o leaves the array: detach what HookUpControl attached.</summary>
        Protected Overridable Sub UnhookControl(ByVal o As Object)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            ' Members are added and hooked up one by one; nothing waits for the end.
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                For Each o As Object In _items.Values
                    UnhookControl(o)
                Next
                _items.Clear()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>The typed arrays: members of type T, by index.</summary>
    Public MustInherit Class TypedControlArray(Of T As Class)
        Inherits BaseControlArray

        Protected Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Return DirectCast(BaseGetItem(Index), T)
            End Get
        End Property

        Protected Overrides Function CanHold(ByVal o As Object) As Boolean
            Return TypeOf o Is T
        End Function
    End Class

    Public Class LabelArray
        Inherits TypedControlArray(Of Label)

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    ''' <summary>An array of TextBoxes; forwards LostFocus.</summary>
    Public Class TextBoxArray
        Inherits TypedControlArray(Of TextBox)

        Public Event LostFocus As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookUpControl(ByVal o As Object)
            AddHandler DirectCast(o, TextBox).LostFocus, AddressOf MemberLostFocus
        End Sub

        Protected Overrides Sub UnhookControl(ByVal o As Object)
            RemoveHandler DirectCast(o, TextBox).LostFocus, AddressOf MemberLostFocus
        End Sub

        Private Sub MemberLostFocus(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent LostFocus(sender, e)
        End Sub
    End Class

    ''' <summary>An array of ComboBoxes; forwards SelectedIndexChanged.</summary>
    Public Class ComboBoxArray
        Inherits TypedControlArray(Of ComboBox)

        Public Event SelectedIndexChanged As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookUpControl(ByVal o As Object)
            AddHandler DirectCast(o, ComboBox).SelectedIndexChanged, AddressOf MemberSelectedIndexChanged
        End Sub

        Protected Overrides Sub UnhookControl(ByVal o As Object)
            RemoveHandler DirectCast(o, ComboBox).SelectedIndexChanged, AddressOf MemberSelectedIndexChanged
        End Sub

        Private Sub MemberSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent SelectedIndexChanged(sender, e)
        End Sub
    End Class

    ''' <summary>An array of RadioButtons; forwards CheckedChanged.</summary>
    Public Class RadioButtonArray
        Inherits TypedControlArray(Of RadioButton)

        Public Event CheckedChanged As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookUpControl(ByVal o As Object)
            AddHandler DirectCast(o, RadioButton).CheckedChanged, AddressOf MemberCheckedChanged
        End Sub

        Protected Overrides Sub UnhookControl(ByVal o As Object)
            RemoveHandler DirectCast(o, RadioButton).CheckedChanged, AddressOf MemberCheckedChanged
        End Sub

        Private Sub MemberCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent CheckedChanged(sender, e)
        End Sub
    End Class

End Namespace
