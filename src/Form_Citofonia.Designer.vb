<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Citofonia
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label_Apparato = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label_Apparato
        '
        Me.Label_Apparato.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label_Apparato.Location = New System.Drawing.Point(12, 30)
        Me.Label_Apparato.Name = "Label_Apparato"
        Me.Label_Apparato.Size = New System.Drawing.Size(360, 40)
        Me.Label_Apparato.TabIndex = 0
        Me.Label_Apparato.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form_Citofonia
        '
        Me.ClientSize = New System.Drawing.Size(384, 100)
        Me.Controls.Add(Me.Label_Apparato)
        Me.Name = "Form_Citofonia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label_Apparato As System.Windows.Forms.Label
End Class
