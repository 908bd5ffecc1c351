Option Explicit On

''' <summary>
''' Lists the character codes 0 to 127 with their characters, for the &lt;n&gt; tokens of the
''' cheque formats. Control characters are shown by their names.
''' </summary>
Public Class frmAsciiStandard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The first of the 128 codes listed; frmAsciiExtended lists from 128.
    ''' </summary>
    Protected m_intFirstCode As Integer = 0

    Private Shared ReadOnly m_strControlNames() As String = {"NUL", "SOH", "STX", "ETX", "EOT", "ENQ", "ACK", "BEL", "BS", "TAB", "LF", "VT", "FF", "CR", "SO", "SI",
        "DLE", "DC1", "DC2", "DC3", "DC4", "NAK", "SYN", "ETB", "CAN", "EM", "SUB", "ESC", "FS", "GS", "RS", "US", "Space"}

    Private Sub frmAsciiStandard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sbTable As New System.Text.StringBuilder("Code  Character" & vbCrLf)
        For intCode As Integer = m_intFirstCode To m_intFirstCode + 127
            Dim strCharacter As String
            If intCode < m_strControlNames.Length Then
                strCharacter = m_strControlNames(intCode)
            ElseIf intCode = 127 Then
                strCharacter = "DEL"
            Else
                strCharacter = Chr(intCode)
            End If
            sbTable.AppendLine(intCode.ToString().PadLeft(4) & "  " & strCharacter)
        Next
        txtTable.Text = sbTable.ToString()
    End Sub
End Class
