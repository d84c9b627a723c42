Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.PowerPacks

''' <summary>
''' Control array of LineShapes (frmStrage cursors), indexed as the VB6 form did.
''' </summary>
Friend Class LineShapeArray
    Inherits BaseControlArray

    Public Sub New(ByVal Container As IContainer)
        MyBase.New(Container)
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Short) As LineShape
        Get
            Item = CType(BaseGetItem(Index), LineShape)
        End Get
    End Property

    Protected Overrides Function CanHold(ByVal o As Object) As Boolean
        CanHold = TypeOf o Is LineShape
    End Function

End Class
