Namespace Global.AxMSFlexGridLib
    Public Class DMSFlexGridEvents_KeyPressEvent
        Public keyAscii As Short
    End Class
    Public Class AxMSFlexGrid
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize
        Public Event KeyPressEvent As EventHandler(Of DMSFlexGridEvents_KeyPressEvent)
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public OcxState As System.Windows.Forms.AxHost.State
        Public Rows, Cols, Row, Col, ColSel, TopRow As Integer
        Public FormatString, CellFontName As String
        Public DataSource As Object
        Public Property ColWidth(ByVal i As Integer) As Integer
            Get
                Return 0
            End Get
            Set(ByVal value As Integer)
            End Set
        End Property
        Public Property TextMatrix(ByVal r As Integer, ByVal c As Integer) As String
            Get
                Return ""
            End Get
            Set(ByVal value As String)
            End Set
        End Property
        Public Sub Clear()
        End Sub
    End Class
End Namespace
Namespace Global.AxMSHierarchicalFlexGridLib
    Public Class AxMSHFlexGrid
        Inherits AxMSFlexGridLib.AxMSFlexGrid
    End Class
End Namespace
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6
    Public Class DriveListBox
        Inherits System.Windows.Forms.ComboBox
        Public Drive As String
    End Class
    Public Class DirListBox
        Inherits System.Windows.Forms.ListBox
        Public Path As String
    End Class
End Namespace
Namespace Global.Microsoft.Office.Interop.Excel
    Public Class Application
        Public Caption As String
        Public Visible As Boolean
        Public Workbooks As Object
        Public Cells As Object
    End Class
End Namespace
Namespace Global.MSDASC
    Public Class DataLinks
        Public Function PromptNew() As Object
            Return Nothing
        End Function
    End Class
End Namespace
Namespace Global.ADODB
    Public Class Connection
        Public ConnectionString As String
    End Class
End Namespace
Namespace Global.BriraTo
    Public Module GridExt
        <System.Runtime.CompilerServices.Extension()> Public Sub set_ColWidth(ByVal g As AxMSHierarchicalFlexGridLib.AxMSHFlexGrid, ByVal i As Integer, ByVal w As Integer)
            g.ColWidth(i) = w
        End Sub
    End Module
End Namespace
