<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_AIN24_2_Basic
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_AIN24_2_Basic))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.MyControl10 = New HGM8100N.MyControl
        Me.MyControl11 = New HGM8100N.MyControl
        Me.MyControl12 = New HGM8100N.MyControl
        Me.MyControl7 = New HGM8100N.MyControl
        Me.MyControl8 = New HGM8100N.MyControl
        Me.MyControl9 = New HGM8100N.MyControl
        Me.MyControl3 = New HGM8100N.MyControl
        Me.MyControl2 = New HGM8100N.MyControl
        Me.MyControl1 = New HGM8100N.MyControl
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox6)
        Me.Panel3.Controls.Add(Me.GroupBox5)
        Me.Panel3.Controls.Add(Me.ComboBox1)
        Me.Panel3.Controls.Add(Me.GroupBox3)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.GroupBox2)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CheckBox18)
        Me.GroupBox6.Controls.Add(Me.Panel6)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.MyControl10)
        Me.Panel6.Controls.Add(Me.MyControl11)
        Me.Panel6.Controls.Add(Me.MyControl12)
        Me.Panel6.Controls.Add(Me.ComboBox5)
        Me.Panel6.Controls.Add(Me.Label5)
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Name = "Panel6"
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox5, "ComboBox5")
        Me.ComboBox5.Name = "ComboBox5"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'CheckBox18
        '
        resources.ApplyResources(Me.CheckBox18, "CheckBox18")
        Me.CheckBox18.Checked = True
        Me.CheckBox18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox18.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CheckBox17)
        Me.GroupBox5.Controls.Add(Me.Panel5)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.MyControl7)
        Me.Panel5.Controls.Add(Me.MyControl8)
        Me.Panel5.Controls.Add(Me.MyControl9)
        Me.Panel5.Controls.Add(Me.ComboBox4)
        Me.Panel5.Controls.Add(Me.Label4)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox4, "ComboBox4")
        Me.ComboBox4.Name = "ComboBox4"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'CheckBox17
        '
        resources.ApplyResources(Me.CheckBox17, "CheckBox17")
        Me.CheckBox17.Checked = True
        Me.CheckBox17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox17.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Name = "ComboBox1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBox16)
        Me.Panel1.Controls.Add(Me.CheckBox12)
        Me.Panel1.Controls.Add(Me.CheckBox11)
        Me.Panel1.Controls.Add(Me.CheckBox15)
        Me.Panel1.Controls.Add(Me.CheckBox7)
        Me.Panel1.Controls.Add(Me.CheckBox10)
        Me.Panel1.Controls.Add(Me.CheckBox14)
        Me.Panel1.Controls.Add(Me.CheckBox6)
        Me.Panel1.Controls.Add(Me.CheckBox9)
        Me.Panel1.Controls.Add(Me.CheckBox13)
        Me.Panel1.Controls.Add(Me.CheckBox5)
        Me.Panel1.Controls.Add(Me.CheckBox8)
        Me.Panel1.Controls.Add(Me.CheckBox4)
        Me.Panel1.Controls.Add(Me.CheckBox3)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.ForeColor = System.Drawing.Color.Black
        Me.Panel1.Name = "Panel1"
        '
        'CheckBox16
        '
        resources.ApplyResources(Me.CheckBox16, "CheckBox16")
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        resources.ApplyResources(Me.CheckBox12, "CheckBox12")
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        resources.ApplyResources(Me.CheckBox11, "CheckBox11")
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        resources.ApplyResources(Me.CheckBox15, "CheckBox15")
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        resources.ApplyResources(Me.CheckBox7, "CheckBox7")
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        resources.ApplyResources(Me.CheckBox10, "CheckBox10")
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        resources.ApplyResources(Me.CheckBox14, "CheckBox14")
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        resources.ApplyResources(Me.CheckBox6, "CheckBox6")
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        resources.ApplyResources(Me.CheckBox9, "CheckBox9")
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        resources.ApplyResources(Me.CheckBox13, "CheckBox13")
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        resources.ApplyResources(Me.CheckBox5, "CheckBox5")
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        resources.ApplyResources(Me.CheckBox8, "CheckBox8")
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        resources.ApplyResources(Me.CheckBox4, "CheckBox4")
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        resources.ApplyResources(Me.CheckBox3, "CheckBox3")
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.MyControl3)
        Me.Panel2.Controls.Add(Me.MyControl2)
        Me.Panel2.Controls.Add(Me.MyControl1)
        Me.Panel2.Controls.Add(Me.ComboBox2)
        Me.Panel2.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Name = "ComboBox2"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'CheckBox2
        '
        resources.ApplyResources(Me.CheckBox2, "CheckBox2")
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'MyControl10
        '
        Me.MyControl10.CName = "延时值"
        Me.MyControl10.CNTScale = CType(1, Long)
        Me.MyControl10.CNumIncrement = 1
        Me.MyControl10.CNumMax = 3600
        Me.MyControl10.CNumMin = 0
        Me.MyControl10.CNumPoint = 0
        Me.MyControl10.CNumRightMove = CType(0, Long)
        Me.MyControl10.CRange = "(0-3600)s"
        Me.MyControl10.CRangeRightMove = CType(0, Long)
        Me.MyControl10.CTrackMax = 3600
        Me.MyControl10.CTrackMin = 0
        Me.MyControl10.CTrackValue = CType(0, Long)
        Me.MyControl10.CUnit = "s"
        Me.MyControl10.CView = "CView"
        Me.MyControl10.CViewStyle = HGM8100N.MyControl.CVType.显示时间
        resources.ApplyResources(Me.MyControl10, "MyControl10")
        Me.MyControl10.Name = "MyControl10"
        '
        'MyControl11
        '
        Me.MyControl11.CName = "返回值"
        Me.MyControl11.CNTScale = CType(1, Long)
        Me.MyControl11.CNumIncrement = 1.0!
        Me.MyControl11.CNumMax = 1000
        Me.MyControl11.CNumMin = 0.0!
        Me.MyControl11.CNumPoint = 0
        Me.MyControl11.CNumRightMove = CType(0, Long)
        Me.MyControl11.CRange = "(0-1000)°C"
        Me.MyControl11.CRangeRightMove = CType(0, Long)
        Me.MyControl11.CTrackMax = 1000
        Me.MyControl11.CTrackMin = 0.0!
        Me.MyControl11.CTrackValue = CType(0, Long)
        Me.MyControl11.CUnit = "°C"
        Me.MyControl11.CView = "CView"
        Me.MyControl11.CViewStyle = HGM8100N.MyControl.CVType.正常显示
        resources.ApplyResources(Me.MyControl11, "MyControl11")
        Me.MyControl11.Name = "MyControl11"
        '
        'MyControl12
        '
        Me.MyControl12.CName = "阈值"
        Me.MyControl12.CNTScale = CType(1, Long)
        Me.MyControl12.CNumIncrement = 1.0!
        Me.MyControl12.CNumMax = 1000
        Me.MyControl12.CNumMin = 0.0!
        Me.MyControl12.CNumPoint = 0
        Me.MyControl12.CNumRightMove = CType(0, Long)
        Me.MyControl12.CRange = "(0-1000)°C"
        Me.MyControl12.CRangeRightMove = CType(0, Long)
        Me.MyControl12.CTrackMax = 1000
        Me.MyControl12.CTrackMin = 0.0!
        Me.MyControl12.CTrackValue = CType(0, Long)
        Me.MyControl12.CUnit = "°C"
        Me.MyControl12.CView = "CView"
        Me.MyControl12.CViewStyle = HGM8100N.MyControl.CVType.正常显示
        resources.ApplyResources(Me.MyControl12, "MyControl12")
        Me.MyControl12.Name = "MyControl12"
        '
        'MyControl7
        '
        Me.MyControl7.CName = "延时值"
        Me.MyControl7.CNTScale = CType(1, Long)
        Me.MyControl7.CNumIncrement = 1
        Me.MyControl7.CNumMax = 3600
        Me.MyControl7.CNumMin = 0
        Me.MyControl7.CNumPoint = 0
        Me.MyControl7.CNumRightMove = CType(0, Long)
        Me.MyControl7.CRange = "(0-3600)s"
        Me.MyControl7.CRangeRightMove = CType(0, Long)
        Me.MyControl7.CTrackMax = 3600
        Me.MyControl7.CTrackMin = 0
        Me.MyControl7.CTrackValue = CType(0, Long)
        Me.MyControl7.CUnit = "s"
        Me.MyControl7.CView = "CView"
        Me.MyControl7.CViewStyle = HGM8100N.MyControl.CVType.显示时间
        resources.ApplyResources(Me.MyControl7, "MyControl7")
        Me.MyControl7.Name = "MyControl7"
        '
        'MyControl8
        '
        Me.MyControl8.CName = "返回值"
        Me.MyControl8.CNTScale = CType(1, Long)
        Me.MyControl8.CNumIncrement = 1.0!
        Me.MyControl8.CNumMax = 1000
        Me.MyControl8.CNumMin = 0.0!
        Me.MyControl8.CNumPoint = 0
        Me.MyControl8.CNumRightMove = CType(0, Long)
        Me.MyControl8.CRange = "(0-1000)°C"
        Me.MyControl8.CRangeRightMove = CType(0, Long)
        Me.MyControl8.CTrackMax = 1000
        Me.MyControl8.CTrackMin = 0.0!
        Me.MyControl8.CTrackValue = CType(0, Long)
        Me.MyControl8.CUnit = "°C"
        Me.MyControl8.CView = "CView"
        Me.MyControl8.CViewStyle = HGM8100N.MyControl.CVType.正常显示
        resources.ApplyResources(Me.MyControl8, "MyControl8")
        Me.MyControl8.Name = "MyControl8"
        '
        'MyControl9
        '
        Me.MyControl9.CName = "阈值"
        Me.MyControl9.CNTScale = CType(1, Long)
        Me.MyControl9.CNumIncrement = 1.0!
        Me.MyControl9.CNumMax = 1000
        Me.MyControl9.CNumMin = 0.0!
        Me.MyControl9.CNumPoint = 0
        Me.MyControl9.CNumRightMove = CType(0, Long)
        Me.MyControl9.CRange = "(0-1000)°C"
        Me.MyControl9.CRangeRightMove = CType(0, Long)
        Me.MyControl9.CTrackMax = 1000
        Me.MyControl9.CTrackMin = 0.0!
        Me.MyControl9.CTrackValue = CType(0, Long)
        Me.MyControl9.CUnit = "°C"
        Me.MyControl9.CView = "CView"
        Me.MyControl9.CViewStyle = HGM8100N.MyControl.CVType.正常显示
        resources.ApplyResources(Me.MyControl9, "MyControl9")
        Me.MyControl9.Name = "MyControl9"
        '
        'MyControl3
        '
        Me.MyControl3.CName = "延时值"
        Me.MyControl3.CNTScale = CType(1, Long)
        Me.MyControl3.CNumIncrement = 1
        Me.MyControl3.CNumMax = 3600
        Me.MyControl3.CNumMin = 0
        Me.MyControl3.CNumPoint = 0
        Me.MyControl3.CNumRightMove = CType(0, Long)
        Me.MyControl3.CRange = "(0-3600)s"
        Me.MyControl3.CRangeRightMove = CType(0, Long)
        Me.MyControl3.CTrackMax = 3600
        Me.MyControl3.CTrackMin = 0
        Me.MyControl3.CTrackValue = CType(0, Long)
        Me.MyControl3.CUnit = "s"
        Me.MyControl3.CView = "CView"
        Me.MyControl3.CViewStyle = HGM8100N.MyControl.CVType.显示时间
        resources.ApplyResources(Me.MyControl3, "MyControl3")
        Me.MyControl3.Name = "MyControl3"
        '
        'MyControl2
        '
        Me.MyControl2.CName = "返回值"
        Me.MyControl2.CNTScale = CType(1, Long)
        Me.MyControl2.CNumIncrement = 1.0!
        Me.MyControl2.CNumMax = 1000
        Me.MyControl2.CNumMin = 0.0!
        Me.MyControl2.CNumPoint = 0
        Me.MyControl2.CNumRightMove = CType(0, Long)
        Me.MyControl2.CRange = "(0-1000)°C"
        Me.MyControl2.CRangeRightMove = CType(0, Long)
        Me.MyControl2.CTrackMax = 1000
        Me.MyControl2.CTrackMin = 0.0!
        Me.MyControl2.CTrackValue = CType(0, Long)
        Me.MyControl2.CUnit = "°C"
        Me.MyControl2.CView = "CView"
        Me.MyControl2.CViewStyle = HGM8100N.MyControl.CVType.正常显示
        resources.ApplyResources(Me.MyControl2, "MyControl2")
        Me.MyControl2.Name = "MyControl2"
        '
        'MyControl1
        '
        Me.MyControl1.CName = "阈值"
        Me.MyControl1.CNTScale = CType(1, Long)
        Me.MyControl1.CNumIncrement = 1.0!
        Me.MyControl1.CNumMax = 1000
        Me.MyControl1.CNumMin = 0.0!
        Me.MyControl1.CNumPoint = 0
        Me.MyControl1.CNumRightMove = CType(0, Long)
        Me.MyControl1.CRange = "(0-1000)°C"
        Me.MyControl1.CRangeRightMove = CType(0, Long)
        Me.MyControl1.CTrackMax = 1000
        Me.MyControl1.CTrackMin = 0.0!
        Me.MyControl1.CTrackValue = CType(0, Long)
        Me.MyControl1.CUnit = "°C"
        Me.MyControl1.CView = "CView"
        Me.MyControl1.CViewStyle = HGM8100N.MyControl.CVType.正常显示
        resources.ApplyResources(Me.MyControl1, "MyControl1")
        Me.MyControl1.Name = "MyControl1"
        '
        'Frm_AIN24_2_Basic
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_AIN24_2_Basic"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents MyControl3 As HGM8100N.MyControl
    Friend WithEvents MyControl2 As HGM8100N.MyControl
    Friend WithEvents MyControl1 As HGM8100N.MyControl
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents MyControl10 As HGM8100N.MyControl
    Friend WithEvents MyControl11 As HGM8100N.MyControl
    Friend WithEvents MyControl12 As HGM8100N.MyControl
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents MyControl7 As HGM8100N.MyControl
    Friend WithEvents MyControl8 As HGM8100N.MyControl
    Friend WithEvents MyControl9 As HGM8100N.MyControl
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
End Class
