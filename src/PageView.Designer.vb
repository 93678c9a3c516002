<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PageView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.Page = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'Page
        '
        Me.Page.BackColor = System.Drawing.Color.White
        Me.Page.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Page.Location = New System.Drawing.Point(6, 10)
        Me.Page.Name = "Page"
        Me.Page.Size = New System.Drawing.Size(182, 144)
        Me.Page.TabIndex = 0
        '
        'PageView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMargin = New System.Drawing.Size(20, 20)
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Controls.Add(Me.Page)
        Me.Name = "PageView"
        Me.Size = New System.Drawing.Size(208, 174)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Page As System.Windows.Forms.Panel


End Class
