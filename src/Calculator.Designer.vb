Partial Class calculator
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents CopyAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button40 As System.Windows.Forms.Button
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents aboutbutton As System.Windows.Forms.ToolStripButton
    Friend WithEvents functionsmenu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FtyftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents logmenu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents shlogtool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents clearlogtool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents copyalltool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents memmenu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents memsave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents memload As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents memclear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents varmenu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents addtool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents addftool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents addstool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents addrtool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents vardel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents varclear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents trigomenu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents pitool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pi2tool As System.Windows.Forms.ToolStripMenuItem
End Class
