<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend NotInheritable Class DocumentEditor
    Inherits System.Windows.Forms.UserControl

    'Dispose overrides UserControl-t, nem módosítjuk
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'The Component Designer requires this object
    Private components As System.ComponentModel.IContainer
    Private rt As RichTextBox
    Private prd As Printing.PrintDocument

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.rt = New RichTextBox()
        Me.prd = New Printing.PrintDocument()
        Me.rt.Dock = DockStyle.Fill
        Me.rt.Name = "rt"
        Me.Controls.Add(Me.rt)
        Me.Name = "DocumentEditor"
    End Sub
End Class
