Option Explicit On

''' <summary>
''' Lists the extended character codes 128 to 255 in the layout of frmAsciiStandard.
''' </summary>
Public Class frmAsciiExtended
    Inherits frmAsciiStandard

    Public Sub New()
        MyBase.New()
        m_intFirstCode = 128
        Me.Text = "Extended ASCII Table"
    End Sub
End Class
