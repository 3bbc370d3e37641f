' Stand-in for the Microsoft FlexGrid ActiveX wrapper AxMSFlexGridLib.AxMSFlexGrid (MSFLXGRD.OCX)
' and its KeyPress event argument AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent.
' The grid itself is FlexGridStandIn.FlexGridCore (FlexGridCore.vb).
Option Strict On

Namespace Global.AxMSFlexGridLib

    Public Class DMSFlexGridEvents_KeyPressEvent
        Public keyAscii As Short
        Public Sub New(ByVal keyAscii As Short)
            Me.keyAscii = keyAscii
        End Sub
    End Class

    Public Delegate Sub DMSFlexGridEvents_KeyPressEventHandler(ByVal sender As Object, ByVal e As DMSFlexGridEvents_KeyPressEvent)

    Public Class AxMSFlexGrid
        Inherits Global.FlexGridStandIn.FlexGridCore

        ''' <summary>Raised for each character typed while the grid has focus; set e.keyAscii = 0 to swallow it.</summary>
        Public Event KeyPressEvent As DMSFlexGridEvents_KeyPressEventHandler

        Protected Overrides Function RaiseGridKeyPress(keyAscii As Short) As Short
            Dim e As New DMSFlexGridEvents_KeyPressEvent(keyAscii)
            RaiseEvent KeyPressEvent(Me, e)
            Return e.keyAscii
        End Function

        ''' <summary>The setter of ColWidth under its COM name, as interop callers write it.</summary>
        Public Shadows Sub set_ColWidth(ByVal index As Integer, ByVal value As Integer)
            ColWidth(index) = value
        End Sub
    End Class

End Namespace
