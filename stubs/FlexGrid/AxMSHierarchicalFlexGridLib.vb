' Stand-in for the Microsoft Hierarchical FlexGrid ActiveX wrapper AxMSHierarchicalFlexGridLib.AxMSHFlexGrid (MSHFLXGD.OCX)
' and its KeyPress event argument AxMSHierarchicalFlexGridLib.DMSHFlexGridEvents_KeyPressEvent.
' The grid itself is FlexGridStandIn.FlexGridCore (FlexGridCore.vb).
Option Strict On

Namespace Global.AxMSHierarchicalFlexGridLib

    Public Class DMSHFlexGridEvents_KeyPressEvent
        Public keyAscii As Short
        Public Sub New(ByVal keyAscii As Short)
            Me.keyAscii = keyAscii
        End Sub
    End Class

    Public Delegate Sub DMSHFlexGridEvents_KeyPressEventHandler(ByVal sender As Object, ByVal e As DMSHFlexGridEvents_KeyPressEvent)

    Public Class AxMSHFlexGrid
        Inherits Global.FlexGridStandIn.FlexGridCore

        ''' <summary>Raised for each character typed while the grid has focus; set e.keyAscii = 0 to swallow it.</summary>
        Public Event KeyPressEvent As DMSHFlexGridEvents_KeyPressEventHandler

        Protected Overrides Function RaiseGridKeyPress(keyAscii As Short) As Short
            Dim e As New DMSHFlexGridEvents_KeyPressEvent(keyAscii)
            RaiseEvent KeyPressEvent(Me, e)
            Return e.keyAscii
        End Function

        ''' <summary>The setter of ColWidth under its COM name, as interop callers write it.</summary>
        Public Shadows Sub set_ColWidth(ByVal index As Integer, ByVal value As Integer)
            ColWidth(index) = value
        End Sub
    End Class

End Namespace
