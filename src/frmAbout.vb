Option Explicit On

Imports System.Reflection

''' <summary>
''' Shows the program's name, version and copyright, as its assembly gives them.
''' </summary>
Public Class frmAbout
    Inherits System.Windows.Forms.Form

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim asmProgram As Assembly = Assembly.GetExecutingAssembly()
        lblProductName.Text = DirectCast(Attribute.GetCustomAttribute(asmProgram, GetType(AssemblyProductAttribute)), AssemblyProductAttribute).Product
        lblVersion.Text = "Version " & asmProgram.GetName().Version.ToString()
        lblCopyright.Text = DirectCast(Attribute.GetCustomAttribute(asmProgram, GetType(AssemblyCopyrightAttribute)), AssemblyCopyrightAttribute).Copyright
        ' Uses the label set above, so it must follow that assignment.
        Me.Text = "About " & lblProductName.Text
    End Sub
End Class
