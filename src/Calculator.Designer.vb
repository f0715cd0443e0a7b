<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class calculator
    Inherits System.Windows.Forms.Form

    Public Sub New()
        'This call is required by the designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(calculator))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.ShowHideLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearLog = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.HelpToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.CopyAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.aboutbutton = New System.Windows.Forms.ToolStripButton()
        Me.functionsmenu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.logmenu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.shlogtool = New System.Windows.Forms.ToolStripMenuItem()
        Me.clearlogtool = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.copyalltool = New System.Windows.Forms.ToolStripMenuItem()
        Me.memmenu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.memsave = New System.Windows.Forms.ToolStripMenuItem()
        Me.memload = New System.Windows.Forms.ToolStripMenuItem()
        Me.memclear = New System.Windows.Forms.ToolStripMenuItem()
        Me.varmenu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.addtool = New System.Windows.Forms.ToolStripMenuItem()
        Me.addftool = New System.Windows.Forms.ToolStripMenuItem()
        Me.addstool = New System.Windows.Forms.ToolStripMenuItem()
        Me.addrtool = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.vardel = New System.Windows.Forms.ToolStripMenuItem()
        Me.varclear = New System.Windows.Forms.ToolStripMenuItem()
        Me.trigomenu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.pitool = New System.Windows.Forms.ToolStripMenuItem()
        Me.pi2tool = New System.Windows.Forms.ToolStripMenuItem()
        Me.sym = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog3 = New System.Windows.Forms.OpenFileDialog()
        Me.optionbut = New System.Windows.Forms.ToolStripButton()
        Me.AddAMessageBoxTranslationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog4 = New System.Windows.Forms.OpenFileDialog()
        Me.pi3tool = New System.Windows.Forms.ToolStripMenuItem()
        Me.pi4tool = New System.Windows.Forms.ToolStripMenuItem()
        Me.pi6tool = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.sine = New System.Windows.Forms.ToolStripMenuItem()
        Me.cosine = New System.Windows.Forms.ToolStripMenuItem()
        Me.tangent = New System.Windows.Forms.ToolStripMenuItem()
        Me.miscmenu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.deletetool = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.Ctool = New System.Windows.Forms.ToolStripMenuItem()
        Me.cetool = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.openmenu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.opentool = New System.Windows.Forms.ToolStripMenuItem()
        Me.recenttool = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmptyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmptyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmptyToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmptyToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmptyToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.clearrecent = New System.Windows.Forms.ToolStripMenuItem()
        Me.uniconbutton = New System.Windows.Forms.ToolStripButton()
        Me.tmrRECENT = New System.Windows.Forms.Timer(Me.components)
        Me.savebutton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.ConvertOldvbtlogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip4 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip5 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip6 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip7 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip8 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip9 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip10 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip11 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.ToolTip12 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip13 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MyYouTubeChannelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TmrKEYS = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.AlwaysOnTopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.TXT1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TXT2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TXT3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Logg = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Memo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LoadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LBox = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddFirstValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddSecondValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddResultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClearSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New WindowsFormsAero.LabeledDivider()
        Me.GroupBox2 = New WindowsFormsAero.LabeledDivider()
        Me.GroupBox3 = New WindowsFormsAero.LabeledDivider()
        Me.GroupBox7 = New WindowsFormsAero.LabeledDivider()
        Me.GroupBox8 = New WindowsFormsAero.LabeledDivider()
        Me.GroupBox4 = New WindowsFormsAero.LabeledDivider()
        Me.GroupBox6 = New WindowsFormsAero.LabeledDivider()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveLogToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TXT1.SuspendLayout()
        Me.TXT2.SuspendLayout()
        Me.TXT3.SuspendLayout()
        Me.Logg.SuspendLayout()
        Me.Memo.SuspendLayout()
        Me.LBox.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 143)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(55, 30)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "1"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(72, 143)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(55, 30)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "2"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(132, 143)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(55, 30)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "3"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(12, 109)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(55, 30)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "4"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(72, 109)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(55, 30)
        Me.Button5.TabIndex = 11
        Me.Button5.Text = "5"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(132, 109)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(55, 30)
        Me.Button6.TabIndex = 12
        Me.Button6.Text = "6"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(12, 75)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(55, 30)
        Me.Button7.TabIndex = 13
        Me.Button7.Text = "7"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(72, 75)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(55, 30)
        Me.Button8.TabIndex = 14
        Me.Button8.Text = "8"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(132, 75)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(55, 30)
        Me.Button9.TabIndex = 15
        Me.Button9.Text = "9"
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(316, 143)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(55, 30)
        Me.Button18.TabIndex = 27
        Me.Button18.Text = "CE"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(380, 103)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(58, 30)
        Me.Button19.TabIndex = 31
        Me.Button19.Text = "MS"
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(443, 103)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(58, 30)
        Me.Button20.TabIndex = 32
        Me.Button20.Text = "MR"
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(506, 103)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(58, 30)
        Me.Button21.TabIndex = 33
        Me.Button21.Text = "MC"
        '
        'ShowHideLogToolStripMenuItem
        '
        Me.ShowHideLogToolStripMenuItem.Name = "ShowHideLogToolStripMenuItem"
        Me.ShowHideLogToolStripMenuItem.Text = "Show/Hide Log"
        '
        'ClearLogToolStripMenuItem
        '
        Me.ClearLogToolStripMenuItem.Name = "ClearLogToolStripMenuItem"
        Me.ClearLogToolStripMenuItem.Text = "Clear Log"
        '
        'ClearLog
        '
        Me.ClearLog.Location = New System.Drawing.Point(12, 562)
        Me.ClearLog.Name = "ClearLog"
        Me.ClearLog.Size = New System.Drawing.Size(120, 26)
        Me.ClearLog.TabIndex = 51
        Me.ClearLog.Text = "Clear Log"
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(192, 235)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(85, 30)
        Me.Button22.TabIndex = 42
        Me.Button22.Text = "Tangent"
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(12, 235)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(85, 30)
        Me.Button24.TabIndex = 40
        Me.Button24.Text = "Sine"
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(102, 235)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(85, 30)
        Me.Button25.TabIndex = 41
        Me.Button25.Text = "Cosine"
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox5.ContextMenuStrip = Me.Memo
        Me.TextBox5.ContextMenu = Nothing
        Me.TextBox5.Location = New System.Drawing.Point(380, 75)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(184, 22)
        Me.TextBox5.TabIndex = 30
        Me.TextBox5.Text = "0"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'HelpToolStripMenuItem2
        '
        Me.HelpToolStripMenuItem2.Name = "HelpToolStripMenuItem2"
        Me.HelpToolStripMenuItem2.Text = "Help"
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(200, 143)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(55, 30)
        Me.Button34.TabIndex = 25
        Me.Button34.Text = "Del"
        '
        'CopyAllToolStripMenuItem
        '
        Me.CopyAllToolStripMenuItem.Name = "CopyAllToolStripMenuItem"
        Me.CopyAllToolStripMenuItem.Text = "Copy All"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        '
        'ListBox1
        '
        Me.ListBox1.ContextMenuStrip = Me.LBox
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(380, 448)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(184, 56)
        Me.ListBox1.TabIndex = 53
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(474, 508)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(90, 24)
        Me.Button36.TabIndex = 55
        Me.Button36.Text = "Delete Selected"
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(380, 508)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(90, 24)
        Me.Button35.TabIndex = 54
        Me.Button35.Text = "Add"
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(380, 534)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(90, 24)
        Me.Button37.TabIndex = 56
        Me.Button37.Text = "Clear"
        '
        'Button40
        '
        Me.Button40.Location = New System.Drawing.Point(474, 560)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(90, 24)
        Me.Button40.TabIndex = 59
        Me.Button40.Text = "Add Result"
        '
        'Button39
        '
        Me.Button39.Location = New System.Drawing.Point(380, 560)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(90, 24)
        Me.Button39.TabIndex = 58
        Me.Button39.Text = "Add Second Value"
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(474, 534)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(90, 24)
        Me.Button38.TabIndex = 57
        Me.Button38.Text = "Add First Value"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.openmenu, Me.savebutton, Me.logmenu, Me.memmenu, Me.varmenu, Me.functionsmenu, Me.trigomenu, Me.miscmenu, Me.ToolStripSeparator3, Me.uniconbutton, Me.optionbut, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.aboutbutton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(580, 25)
        Me.ToolStrip1.TabIndex = 60
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'aboutbutton
        '
        Me.aboutbutton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.aboutbutton.Name = "aboutbutton"
        Me.aboutbutton.Text = "About"
        '
        'functionsmenu
        '
        Me.functionsmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem10, Me.MinusToolStripMenuItem, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ToolStripMenuItem6, Me.ToolStripMenuItem14, Me.ToolStripSeparator19, Me.ToolStripMenuItem15})
        Me.functionsmenu.Name = "functionsmenu"
        Me.functionsmenu.Text = "Operators/Functions"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Text = "+"
        '
        'MinusToolStripMenuItem
        '
        Me.MinusToolStripMenuItem.Name = "MinusToolStripMenuItem"
        Me.MinusToolStripMenuItem.Text = "-"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Text = "x"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Text = "/"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Text = "="
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Text = "±"
        '
        'logmenu
        '
        Me.logmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.shlogtool, Me.clearlogtool, Me.ToolStripSeparator20, Me.copyalltool})
        Me.logmenu.Name = "logmenu"
        Me.logmenu.Text = "Log"
        '
        'shlogtool
        '
        Me.shlogtool.Name = "shlogtool"
        Me.shlogtool.Text = "Show/Hide"
        '
        'clearlogtool
        '
        Me.clearlogtool.Name = "clearlogtool"
        Me.clearlogtool.Text = "Clear"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        '
        'copyalltool
        '
        Me.copyalltool.Name = "copyalltool"
        Me.copyalltool.Text = "Copy All"
        '
        'memmenu
        '
        Me.memmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.memsave, Me.memload, Me.memclear})
        Me.memmenu.Name = "memmenu"
        Me.memmenu.Text = "Memory"
        '
        'memsave
        '
        Me.memsave.Name = "memsave"
        Me.memsave.Text = "Save"
        '
        'memload
        '
        Me.memload.Name = "memload"
        Me.memload.Text = "Load"
        '
        'memclear
        '
        Me.memclear.Name = "memclear"
        Me.memclear.Text = "Clear"
        '
        'varmenu
        '
        Me.varmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.addtool, Me.addftool, Me.addstool, Me.addrtool, Me.ToolStripSeparator21, Me.vardel, Me.varclear})
        Me.varmenu.Name = "varmenu"
        Me.varmenu.Text = "Variables"
        '
        'addtool
        '
        Me.addtool.Name = "addtool"
        Me.addtool.Text = "Add"
        '
        'addftool
        '
        Me.addftool.Name = "addftool"
        Me.addftool.Text = "Add First Value"
        '
        'addstool
        '
        Me.addstool.Name = "addstool"
        Me.addstool.Text = "Add Second Value"
        '
        'addrtool
        '
        Me.addrtool.Name = "addrtool"
        Me.addrtool.Text = "Add Result"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        '
        'vardel
        '
        Me.vardel.Name = "vardel"
        Me.vardel.Text = "Delete Selected"
        '
        'varclear
        '
        Me.varclear.Name = "varclear"
        Me.varclear.Text = "Clear"
        '
        'trigomenu
        '
        Me.trigomenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pitool, Me.pi2tool, Me.pi3tool, Me.pi4tool, Me.pi6tool, Me.ToolStripSeparator25, Me.sine, Me.cosine, Me.tangent})
        Me.trigomenu.Name = "trigomenu"
        Me.trigomenu.Text = "Trigonometry"
        '
        'pitool
        '
        Me.pitool.Name = "pitool"
        Me.pitool.Text = "Insert π"
        '
        'pi2tool
        '
        Me.pi2tool.Name = "pi2tool"
        Me.pi2tool.Text = "Insert π/2"
        '
        'sym
        '
        Me.sym.Location = New System.Drawing.Point(236, 23)
        Me.sym.Name = "sym"
        Me.sym.Size = New System.Drawing.Size(20, 22)
        Me.sym.TabIndex = 2
        Me.sym.Text = ""
        Me.sym.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(414, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 22)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "="
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(12, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(200, 16)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.Text = "Screen"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.ContextMenuStrip = Me.TXT3
        Me.TextBox3.ContextMenu = Nothing
        Me.TextBox3.Location = New System.Drawing.Point(434, 23)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(130, 22)
        Me.TextBox3.TabIndex = 5
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.ContextMenuStrip = Me.TXT2
        Me.TextBox2.ContextMenu = Nothing
        Me.TextBox2.Location = New System.Drawing.Point(260, 23)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(150, 22)
        Me.TextBox2.TabIndex = 3
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.ContextMenuStrip = Me.TXT1
        Me.TextBox1.ContextMenu = Nothing
        Me.TextBox1.Location = New System.Drawing.Point(12, 23)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(220, 22)
        Me.TextBox1.TabIndex = 1
        '
        'Button41
        '
        Me.Button41.Location = New System.Drawing.Point(476, 199)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(88, 30)
        Me.Button41.TabIndex = 38
        Me.Button41.Text = "a/b"
        '
        'Button42
        '
        Me.Button42.Location = New System.Drawing.Point(200, 177)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(55, 30)
        Me.Button42.TabIndex = 28
        Me.Button42.Text = "Ans"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Help"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "Import A Language File"
        '
        'OpenFileDialog3
        '
        Me.OpenFileDialog3.Filter = "Language files (*.ini)|*.ini"
        '
        'optionbut
        '
        Me.optionbut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.optionbut.Name = "optionbut"
        Me.optionbut.Text = "Options"
        '
        'AddAMessageBoxTranslationToolStripMenuItem
        '
        Me.AddAMessageBoxTranslationToolStripMenuItem.Name = "AddAMessageBoxTranslationToolStripMenuItem"
        Me.AddAMessageBoxTranslationToolStripMenuItem.Text = "Add A Message Box Translation"
        '
        'OpenFileDialog4
        '
        Me.OpenFileDialog4.Filter = "Message translations (Msg *.ini)|Msg *.ini"
        '
        'pi3tool
        '
        Me.pi3tool.Name = "pi3tool"
        Me.pi3tool.Text = "Insert π/3"
        '
        'pi4tool
        '
        Me.pi4tool.Name = "pi4tool"
        Me.pi4tool.Text = "Insert π/4"
        '
        'pi6tool
        '
        Me.pi6tool.Name = "pi6tool"
        Me.pi6tool.Text = "Insert π/6"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        '
        'sine
        '
        Me.sine.Name = "sine"
        Me.sine.Text = "Sine"
        '
        'cosine
        '
        Me.cosine.Name = "cosine"
        Me.cosine.Text = "Cosine"
        '
        'tangent
        '
        Me.tangent.Name = "tangent"
        Me.tangent.Text = "Tangent"
        '
        'miscmenu
        '
        Me.miscmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.XToolStripMenuItem, Me.XToolStripMenuItem1, Me.ToolStripSeparator26, Me.deletetool, Me.ToolStripSeparator27, Me.Ctool, Me.cetool, Me.ToolStripSeparator29})
        Me.miscmenu.Name = "miscmenu"
        Me.miscmenu.Text = "Misc."
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        '
        'XToolStripMenuItem
        '
        Me.XToolStripMenuItem.Name = "XToolStripMenuItem"
        Me.XToolStripMenuItem.Text = "x^y"
        '
        'XToolStripMenuItem1
        '
        Me.XToolStripMenuItem1.Name = "XToolStripMenuItem1"
        Me.XToolStripMenuItem1.Text = "y√x"
        '
        'deletetool
        '
        Me.deletetool.Name = "deletetool"
        Me.deletetool.Text = "Delete"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        '
        'Ctool
        '
        Me.Ctool.Name = "Ctool"
        Me.Ctool.Text = "Clear"
        '
        'cetool
        '
        Me.cetool.Name = "cetool"
        Me.cetool.Text = "Clear All"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        '
        'openmenu
        '
        Me.openmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.opentool, Me.recenttool, Me.ConvertOldvbtlogFileToolStripMenuItem, Me.ToolStripMenuItem5, Me.AddAMessageBoxTranslationToolStripMenuItem})
        Me.openmenu.Name = "openmenu"
        Me.openmenu.Text = "Open"
        '
        'opentool
        '
        Me.opentool.Name = "opentool"
        Me.opentool.Text = "Open"
        '
        'recenttool
        '
        Me.recenttool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmptyToolStripMenuItem, Me.EmptyToolStripMenuItem1, Me.EmptyToolStripMenuItem2, Me.EmptyToolStripMenuItem3, Me.EmptyToolStripMenuItem4, Me.ToolStripSeparator4, Me.clearrecent})
        Me.recenttool.Name = "recenttool"
        Me.recenttool.Text = "Recent"
        '
        'EmptyToolStripMenuItem
        '
        Me.EmptyToolStripMenuItem.Name = "EmptyToolStripMenuItem"
        Me.EmptyToolStripMenuItem.Text = "(Empty)"
        '
        'EmptyToolStripMenuItem1
        '
        Me.EmptyToolStripMenuItem1.Name = "EmptyToolStripMenuItem1"
        Me.EmptyToolStripMenuItem1.Text = "(Empty)"
        '
        'EmptyToolStripMenuItem2
        '
        Me.EmptyToolStripMenuItem2.Name = "EmptyToolStripMenuItem2"
        Me.EmptyToolStripMenuItem2.Text = "(Empty)"
        '
        'EmptyToolStripMenuItem3
        '
        Me.EmptyToolStripMenuItem3.Name = "EmptyToolStripMenuItem3"
        Me.EmptyToolStripMenuItem3.Text = "(Empty)"
        '
        'EmptyToolStripMenuItem4
        '
        Me.EmptyToolStripMenuItem4.Name = "EmptyToolStripMenuItem4"
        Me.EmptyToolStripMenuItem4.Text = "(Empty)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'clearrecent
        '
        Me.clearrecent.Name = "clearrecent"
        Me.clearrecent.Text = "Clear"
        '
        'uniconbutton
        '
        Me.uniconbutton.Image = My.Resources._In
        Me.uniconbutton.Name = "uniconbutton"
        Me.uniconbutton.Text = "Unit Converter"
        '
        'tmrRECENT
        '
        Me.tmrRECENT.Interval = 250
        '
        'savebutton
        '
        Me.savebutton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem})
        Me.savebutton.Name = "savebutton"
        Me.savebutton.Text = "Save"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Text = "Save as"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Update"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Feedback Tool"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 100
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 5000
        '
        'Timer3
        '
        Me.Timer3.Enabled = True
        Me.Timer3.Interval = 250
        '
        'ConvertOldvbtlogFileToolStripMenuItem
        '
        Me.ConvertOldvbtlogFileToolStripMenuItem.Name = "ConvertOldvbtlogFileToolStripMenuItem"
        Me.ConvertOldvbtlogFileToolStripMenuItem.Text = "Convert Old *.vbtlog File"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "ZalvaTix log files (*.vbtlog)|*.vbtlog"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "ZalvaTix log files (*.vbtlog)|*.vbtlog"
        '
        'ToolTip1
        '
        '
        'ToolTip2
        '
        '
        'ToolTip3
        '
        '
        'ToolTip4
        '
        '
        'ToolTip5
        '
        '
        'ToolTip6
        '
        '
        'ToolTip7
        '
        '
        'ToolTip8
        '
        '
        'ToolTip9
        '
        '
        'ToolTip10
        '
        '
        'ToolTip11
        '
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'BackgroundWorker2
        '
        Me.BackgroundWorker2.WorkerSupportsCancellation = True
        '
        'BackgroundWorker3
        '
        Me.BackgroundWorker3.WorkerSupportsCancellation = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(12, 177)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(115, 30)
        Me.Button10.TabIndex = 16
        Me.Button10.Text = "0"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(132, 177)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(55, 30)
        Me.Button11.TabIndex = 17
        Me.Button11.Text = "."
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox4.ContextMenuStrip = Me.Logg
        Me.TextBox4.ContextMenu = Nothing
        Me.TextBox4.Location = New System.Drawing.Point(12, 448)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox4.Size = New System.Drawing.Size(360, 110)
        Me.TextBox4.TabIndex = 50
        '
        'ToolTip12
        '
        '
        'ToolTip13
        '
        '
        'Timer4
        '
        Me.Timer4.Enabled = True
        Me.Timer4.Interval = 100
        '
        'Timer5
        '
        Me.Timer5.Interval = 500
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.BalloonTipText = "ZalvaTix is still running here. Double-click the icon to show it again."
        Me.NotifyIcon1.BalloonTipTitle = "ZalvaTix"
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip3
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "ZalvaTix"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowToolStripMenuItem, Me.ToolStripMenuItem1, Me.MyYouTubeChannelToolStripMenuItem, Me.AboutToolStripMenuItem1, Me.ToolStripSeparator6, Me.AlwaysOnTopToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem1})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        '
        'ShowToolStripMenuItem
        '
        Me.ShowToolStripMenuItem.Name = "ShowToolStripMenuItem"
        Me.ShowToolStripMenuItem.Text = "Show"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'MyYouTubeChannelToolStripMenuItem
        '
        Me.MyYouTubeChannelToolStripMenuItem.Name = "MyYouTubeChannelToolStripMenuItem"
        Me.MyYouTubeChannelToolStripMenuItem.Text = "My Video Channel"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Text = "About"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'TmrKEYS
        '
        Me.TmrKEYS.Enabled = True
        Me.TmrKEYS.Interval = 50
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'AlwaysOnTopToolStripMenuItem
        '
        Me.AlwaysOnTopToolStripMenuItem.Name = "AlwaysOnTopToolStripMenuItem"
        Me.AlwaysOnTopToolStripMenuItem.Text = "Always On Top"
        '
        'Timer7
        '
        Me.Timer7.Enabled = True
        Me.Timer7.Interval = 250
        '
        'TXT1
        '
        Me.TXT1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem})
        Me.TXT1.Name = "TXT1"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'TXT2
        '
        Me.TXT2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem1})
        Me.TXT2.Name = "TXT2"
        '
        'CopyToolStripMenuItem1
        '
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        Me.CopyToolStripMenuItem1.Text = "Copy"
        '
        'TXT3
        '
        Me.TXT3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem2})
        Me.TXT3.Name = "TXT3"
        '
        'CopyToolStripMenuItem2
        '
        Me.CopyToolStripMenuItem2.Name = "CopyToolStripMenuItem2"
        Me.CopyToolStripMenuItem2.Text = "Copy"
        '
        'Logg
        '
        Me.Logg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem3, Me.CutToolStripMenuItem, Me.ToolStripSeparator7, Me.ClearToolStripMenuItem})
        Me.Logg.Name = "Logg"
        '
        'CopyToolStripMenuItem3
        '
        Me.CopyToolStripMenuItem3.Name = "CopyToolStripMenuItem3"
        Me.CopyToolStripMenuItem3.Text = "Copy"
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'ClearToolStripMenuItem
        '
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.Text = "Clear"
        '
        'Memo
        '
        Me.Memo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadToolStripMenuItem, Me.SaveToolStripMenuItem1, Me.ClearToolStripMenuItem1})
        Me.Memo.Name = "Memo"
        '
        'LoadToolStripMenuItem
        '
        Me.LoadToolStripMenuItem.Name = "LoadToolStripMenuItem"
        Me.LoadToolStripMenuItem.Text = "Load"
        '
        'SaveToolStripMenuItem1
        '
        Me.SaveToolStripMenuItem1.Name = "SaveToolStripMenuItem1"
        Me.SaveToolStripMenuItem1.Text = "Save"
        '
        'ClearToolStripMenuItem1
        '
        Me.ClearToolStripMenuItem1.Name = "ClearToolStripMenuItem1"
        Me.ClearToolStripMenuItem1.Text = "Clear"
        '
        'LBox
        '
        Me.LBox.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem, Me.ToolStripMenuItem3, Me.AddFirstValueToolStripMenuItem, Me.AddSecondValueToolStripMenuItem, Me.AddResultToolStripMenuItem, Me.ToolStripMenuItem4, Me.ClearSelectedToolStripMenuItem, Me.ClearAllToolStripMenuItem})
        Me.LBox.Name = "LBox"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.Text = "Add.."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        '
        'AddFirstValueToolStripMenuItem
        '
        Me.AddFirstValueToolStripMenuItem.Name = "AddFirstValueToolStripMenuItem"
        Me.AddFirstValueToolStripMenuItem.Text = "Add First Value"
        '
        'AddSecondValueToolStripMenuItem
        '
        Me.AddSecondValueToolStripMenuItem.Name = "AddSecondValueToolStripMenuItem"
        Me.AddSecondValueToolStripMenuItem.Text = "Add Second Value"
        '
        'AddResultToolStripMenuItem
        '
        Me.AddResultToolStripMenuItem.Name = "AddResultToolStripMenuItem"
        Me.AddResultToolStripMenuItem.Text = "Add Result"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        '
        'ClearSelectedToolStripMenuItem
        '
        Me.ClearSelectedToolStripMenuItem.Name = "ClearSelectedToolStripMenuItem"
        Me.ClearSelectedToolStripMenuItem.Text = "Clear Selected"
        '
        'ClearAllToolStripMenuItem
        '
        Me.ClearAllToolStripMenuItem.Name = "ClearAllToolStripMenuItem"
        Me.ClearAllToolStripMenuItem.Text = "Clear All"
        '
        'Timer8
        '
        Me.Timer8.Interval = 5000
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.Button18)
        Me.Panel1.Controls.Add(Me.Button19)
        Me.Panel1.Controls.Add(Me.Button20)
        Me.Panel1.Controls.Add(Me.Button21)
        Me.Panel1.Controls.Add(Me.Button22)
        Me.Panel1.Controls.Add(Me.Button24)
        Me.Panel1.Controls.Add(Me.Button25)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Me.Button34)
        Me.Panel1.Controls.Add(Me.sym)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Button41)
        Me.Panel1.Controls.Add(Me.Button42)
        Me.Panel1.Controls.Add(Me.Button10)
        Me.Panel1.Controls.Add(Me.Button11)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox7)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.Button12)
        Me.Panel1.Controls.Add(Me.Button13)
        Me.Panel1.Controls.Add(Me.Button14)
        Me.Panel1.Controls.Add(Me.Button15)
        Me.Panel1.Controls.Add(Me.Button16)
        Me.Panel1.Controls.Add(Me.Button17)
        Me.Panel1.Controls.Add(Me.Button23)
        Me.Panel1.Controls.Add(Me.Button26)
        Me.Panel1.Controls.Add(Me.Button27)
        Me.Panel1.Controls.Add(Me.Button28)
        Me.Panel1.Controls.Add(Me.Button29)
        Me.Panel1.Controls.Add(Me.Button30)
        Me.Panel1.Controls.Add(Me.Button31)
        Me.Panel1.Controls.Add(Me.Button32)
        Me.Panel1.Controls.Add(Me.Button33)
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(580, 309)
        Me.Panel1.TabIndex = 60
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(12, 55)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(175, 18)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.Text = "Numbers"
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(200, 55)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(171, 18)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.Text = "Operators"
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(12, 215)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(359, 18)
        Me.GroupBox3.TabIndex = 39
        Me.GroupBox3.Text = "Trigonometry"
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(380, 55)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(184, 18)
        Me.GroupBox7.TabIndex = 29
        Me.GroupBox7.Text = "Memory Screen"
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(380, 428)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(184, 18)
        Me.GroupBox8.TabIndex = 52
        Me.GroupBox8.Text = "Variables"
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(380, 143)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(184, 18)
        Me.GroupBox4.TabIndex = 34
        Me.GroupBox4.Text = "Functions"
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(12, 428)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(360, 18)
        Me.GroupBox6.TabIndex = 49
        Me.GroupBox6.Text = "Log"
        '
        'PictureBox3
        '
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = My.Resources.Arrow_Down
        Me.PictureBox3.Location = New System.Drawing.Point(0, 334)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(580, 24)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 48
        Me.PictureBox3.TabStop = False
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "vbtlog"
        Me.SaveFileDialog1.Filter = "ZalvaTix log files (*.vbtlog)|*.vbtlog"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(258, 109)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(55, 30)
        Me.Button12.TabIndex = 23
        Me.Button12.Text = "="
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(200, 75)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(55, 30)
        Me.Button13.TabIndex = 19
        Me.Button13.Text = "+"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(258, 75)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(55, 30)
        Me.Button14.TabIndex = 20
        Me.Button14.Text = "-"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(316, 75)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(55, 30)
        Me.Button15.TabIndex = 21
        Me.Button15.Text = "x"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(200, 109)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(55, 30)
        Me.Button16.TabIndex = 22
        Me.Button16.Text = "/"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(258, 143)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(55, 30)
        Me.Button17.TabIndex = 26
        Me.Button17.Text = "C"
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(380, 199)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(88, 30)
        Me.Button23.TabIndex = 37
        Me.Button23.Text = "log"
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(282, 235)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(85, 30)
        Me.Button26.TabIndex = 43
        Me.Button26.Text = "π"
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(12, 269)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(85, 30)
        Me.Button27.TabIndex = 44
        Me.Button27.Text = "π/6"
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(102, 269)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(85, 30)
        Me.Button28.TabIndex = 45
        Me.Button28.Text = "π/4"
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(192, 269)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(85, 30)
        Me.Button29.TabIndex = 46
        Me.Button29.Text = "π/3"
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(282, 269)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(85, 30)
        Me.Button30.TabIndex = 47
        Me.Button30.Text = "π/2"
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(380, 165)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(88, 30)
        Me.Button31.TabIndex = 35
        Me.Button31.Text = "x^y"
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(476, 165)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(88, 30)
        Me.Button32.TabIndex = 36
        Me.Button32.Text = "y√x"
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(316, 109)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(55, 30)
        Me.Button33.TabIndex = 24
        Me.Button33.Text = "±"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ExitToolStripMenuItem2
        '
        Me.ExitToolStripMenuItem2.Name = "ExitToolStripMenuItem2"
        Me.ExitToolStripMenuItem2.Text = "Exit"
        '
        'SaveLogToolStripMenuItem1
        '
        Me.SaveLogToolStripMenuItem1.Name = "SaveLogToolStripMenuItem1"
        Me.SaveLogToolStripMenuItem1.Text = "Save Log"
        '
        'LoadLogToolStripMenuItem
        '
        Me.LoadLogToolStripMenuItem.Name = "LoadLogToolStripMenuItem"
        Me.LoadLogToolStripMenuItem.Text = "Load Log"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowHideLogToolStripMenuItem, Me.ClearLogToolStripMenuItem, Me.SaveLogToolStripMenuItem1, Me.LoadLogToolStripMenuItem, Me.CopyAllToolStripMenuItem, Me.ToolStripSeparator11, Me.HelpToolStripMenuItem2, Me.AboutToolStripMenuItem, Me.ExitToolStripMenuItem, Me.ExitToolStripMenuItem2})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'calculator
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Button38)
        Me.Controls.Add(Me.Button39)
        Me.Controls.Add(Me.Button40)
        Me.Controls.Add(Me.Button37)
        Me.Controls.Add(Me.Button35)
        Me.Controls.Add(Me.Button36)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.ClearLog)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "calculator"
        Me.Size = New System.Drawing.Size(580, 425)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ZalvaTix 5.1"
        Me.TXT1.ResumeLayout(False)
        Me.TXT2.ResumeLayout(False)
        Me.TXT3.ResumeLayout(False)
        Me.Logg.ResumeLayout(False)
        Me.Memo.ResumeLayout(False)
        Me.LBox.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveLogToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip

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
    Friend WithEvents MinusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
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
