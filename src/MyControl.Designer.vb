<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyControl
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
        Me.LblName = New System.Windows.Forms.Label
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.LblUnit = New System.Windows.Forms.Label
        Me.LblView = New System.Windows.Forms.Label
        Me.LblRange = New System.Windows.Forms.Label
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblName
        '
        Me.LblName.Location = New System.Drawing.Point(0, 0)
        Me.LblName.Name = "LblName"
        Me.LblName.Size = New System.Drawing.Size(80, 25)
        Me.LblName.Text = "CName"
        Me.LblName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TrackBar1
        '
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.Location = New System.Drawing.Point(80, 0)
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(200, 25)
        Me.TrackBar1.TabIndex = 0
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(285, 2)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(65, 21)
        Me.NumericUpDown1.TabIndex = 1
        '
        'LblUnit
        '
        Me.LblUnit.AutoSize = True
        Me.LblUnit.Location = New System.Drawing.Point(352, 6)
        Me.LblUnit.Name = "LblUnit"
        Me.LblUnit.Text = "CUnit"
        '
        'LblView
        '
        Me.LblView.AutoSize = True
        Me.LblView.Location = New System.Drawing.Point(385, 6)
        Me.LblView.Name = "LblView"
        Me.LblView.Text = "CView"
        Me.LblView.Visible = False
        '
        'LblRange
        '
        Me.LblRange.AutoSize = True
        Me.LblRange.Location = New System.Drawing.Point(450, 6)
        Me.LblRange.Name = "LblRange"
        Me.LblRange.Text = "CRange"
        '
        'MyControl
        '
        Me.Controls.Add(Me.LblName)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.LblUnit)
        Me.Controls.Add(Me.LblView)
        Me.Controls.Add(Me.LblRange)
        Me.Name = "MyControl"
        Me.Size = New System.Drawing.Size(540, 25)
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblName As System.Windows.Forms.Label
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblUnit As System.Windows.Forms.Label
    Friend WithEvents LblView As System.Windows.Forms.Label
    Friend WithEvents LblRange As System.Windows.Forms.Label
End Class
