<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IpAddr
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.LblDot1 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.LblDot2 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.LblDot3 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.MaxLength = 3
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(30, 21)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblDot1
        '
        Me.LblDot1.Location = New System.Drawing.Point(30, 0)
        Me.LblDot1.Name = "LblDot1"
        Me.LblDot1.Size = New System.Drawing.Size(8, 21)
        Me.LblDot1.Text = "."
        Me.LblDot1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(38, 0)
        Me.TextBox2.MaxLength = 3
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(30, 21)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblDot2
        '
        Me.LblDot2.Location = New System.Drawing.Point(68, 0)
        Me.LblDot2.Name = "LblDot2"
        Me.LblDot2.Size = New System.Drawing.Size(8, 21)
        Me.LblDot2.Text = "."
        Me.LblDot2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(76, 0)
        Me.TextBox3.MaxLength = 3
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(30, 21)
        Me.TextBox3.TabIndex = 2
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblDot3
        '
        Me.LblDot3.Location = New System.Drawing.Point(106, 0)
        Me.LblDot3.Name = "LblDot3"
        Me.LblDot3.Size = New System.Drawing.Size(8, 21)
        Me.LblDot3.Text = "."
        Me.LblDot3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(114, 0)
        Me.TextBox4.MaxLength = 3
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(30, 21)
        Me.TextBox4.TabIndex = 3
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IpAddr
        '
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.LblDot1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.LblDot2)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.LblDot3)
        Me.Controls.Add(Me.TextBox4)
        Me.Name = "IpAddr"
        Me.Size = New System.Drawing.Size(144, 21)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents LblDot1 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents LblDot2 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents LblDot3 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
End Class
