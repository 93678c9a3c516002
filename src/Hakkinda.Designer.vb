<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Hakkinda
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblProgram = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'LblProgram
        '
        Me.LblProgram.AutoSize = True
        Me.LblProgram.Location = New System.Drawing.Point(12, 20)
        Me.LblProgram.Name = "LblProgram"
        Me.LblProgram.Text = "Mobile PD (Mobile Print Design)"
        '
        'Hakkinda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(260, 60)
        Me.Controls.Add(Me.LblProgram)
        Me.Name = "Hakkinda"
        Me.Text = "Hakkında"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblProgram As System.Windows.Forms.Label

End Class
