Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents HGM8110ZToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8120ZToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8110ZToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8120ZToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8152ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8151ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8151ZToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8152ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8152ZToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8151ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8151ZToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8152ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8152ZToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8151ZNToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8152ZNToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8110ZDCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8110ZDCToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8110ZDCToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8156ZToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8156ZToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8156ZToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem

End Class
