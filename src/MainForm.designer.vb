Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTips As System.Windows.Forms.ToolTip
    Public WithEvents TileC1R1 As System.Windows.Forms.PictureBox
    Public WithEvents TileC8R1 As System.Windows.Forms.PictureBox
    Public WithEvents TileC7R1 As System.Windows.Forms.PictureBox
    Public WithEvents TileC6R1 As System.Windows.Forms.PictureBox
    Public WithEvents TileC5R1 As System.Windows.Forms.PictureBox
    Public WithEvents TileC4R1 As System.Windows.Forms.PictureBox
    Public WithEvents TileC3R1 As System.Windows.Forms.PictureBox
    Public WithEvents TileC2R1 As System.Windows.Forms.PictureBox
    Public WithEvents TileC8R2 As System.Windows.Forms.PictureBox
    Public WithEvents TileC7R2 As System.Windows.Forms.PictureBox
    Public WithEvents TileC6R2 As System.Windows.Forms.PictureBox
    Public WithEvents TileC5R2 As System.Windows.Forms.PictureBox
    Public WithEvents TileC4R2 As System.Windows.Forms.PictureBox
    Public WithEvents TileC3R2 As System.Windows.Forms.PictureBox
    Public WithEvents TileC2R2 As System.Windows.Forms.PictureBox
    Public WithEvents TileC1R2 As System.Windows.Forms.PictureBox
    Public WithEvents TileC8R7 As System.Windows.Forms.PictureBox
    Public WithEvents TileC7R7 As System.Windows.Forms.PictureBox
    Public WithEvents TileC6R7 As System.Windows.Forms.PictureBox
    Public WithEvents TileC5R7 As System.Windows.Forms.PictureBox
    Public WithEvents TileC4R7 As System.Windows.Forms.PictureBox
    Public WithEvents TileC3R7 As System.Windows.Forms.PictureBox
    Public WithEvents TileC2R7 As System.Windows.Forms.PictureBox
    Public WithEvents TileC1R7 As System.Windows.Forms.PictureBox
    Public WithEvents TileC8R8 As System.Windows.Forms.PictureBox
    Public WithEvents TileC1R8 As System.Windows.Forms.PictureBox
    Public WithEvents TileC5R8 As System.Windows.Forms.PictureBox
    Public WithEvents TileC4R8 As System.Windows.Forms.PictureBox
    Public WithEvents TileC6R8 As System.Windows.Forms.PictureBox
    Public WithEvents TileC3R8 As System.Windows.Forms.PictureBox
    Public WithEvents TileC7R8 As System.Windows.Forms.PictureBox
    Public WithEvents TileC2R8 As System.Windows.Forms.PictureBox
    Public WithEvents SpareTile As System.Windows.Forms.PictureBox
    Public WithEvents DragImage As System.Windows.Forms.PictureBox
    Friend WithEvents CheckTimer As System.Windows.Forms.Timer
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabelOne As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusLabelTwo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TileMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents GameMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewGameItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManualMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HintItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlackPlayerItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WhitePlayerItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenManualItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CastlingItem As System.Windows.Forms.ToolStripMenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.TileMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CastlingItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckTimer = New System.Windows.Forms.Timer(Me.components)
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me.StatusLabelOne = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusLabelTwo = New System.Windows.Forms.ToolStripStatusLabel
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.GameMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NewGameItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.LogItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HintItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BlackPlayerItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WhitePlayerItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManualMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenManualItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DragImage = New System.Windows.Forms.PictureBox
        Me.TileC1R1 = New System.Windows.Forms.PictureBox
        Me.TileC8R1 = New System.Windows.Forms.PictureBox
        Me.TileC7R1 = New System.Windows.Forms.PictureBox
        Me.TileC6R1 = New System.Windows.Forms.PictureBox
        Me.TileC5R1 = New System.Windows.Forms.PictureBox
        Me.TileC4R1 = New System.Windows.Forms.PictureBox
        Me.TileC3R1 = New System.Windows.Forms.PictureBox
        Me.TileC2R1 = New System.Windows.Forms.PictureBox
        Me.TileC8R2 = New System.Windows.Forms.PictureBox
        Me.TileC7R2 = New System.Windows.Forms.PictureBox
        Me.TileC6R2 = New System.Windows.Forms.PictureBox
        Me.TileC5R2 = New System.Windows.Forms.PictureBox
        Me.TileC4R2 = New System.Windows.Forms.PictureBox
        Me.TileC3R2 = New System.Windows.Forms.PictureBox
        Me.TileC2R2 = New System.Windows.Forms.PictureBox
        Me.TileC1R2 = New System.Windows.Forms.PictureBox
        Me.TileC8R7 = New System.Windows.Forms.PictureBox
        Me.TileC7R7 = New System.Windows.Forms.PictureBox
        Me.TileC6R7 = New System.Windows.Forms.PictureBox
        Me.TileC5R7 = New System.Windows.Forms.PictureBox
        Me.TileC4R7 = New System.Windows.Forms.PictureBox
        Me.TileC3R7 = New System.Windows.Forms.PictureBox
        Me.TileC2R7 = New System.Windows.Forms.PictureBox
        Me.TileC1R7 = New System.Windows.Forms.PictureBox
        Me.TileC8R8 = New System.Windows.Forms.PictureBox
        Me.TileC1R8 = New System.Windows.Forms.PictureBox
        Me.TileC5R8 = New System.Windows.Forms.PictureBox
        Me.TileC4R8 = New System.Windows.Forms.PictureBox
        Me.TileC6R8 = New System.Windows.Forms.PictureBox
        Me.TileC3R8 = New System.Windows.Forms.PictureBox
        Me.TileC7R8 = New System.Windows.Forms.PictureBox
        Me.TileC2R8 = New System.Windows.Forms.PictureBox
        Me.TileMenu.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        CType(Me.DragImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC1R1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC8R1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC7R1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC6R1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC5R1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC4R1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC3R1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC2R1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC8R2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC7R2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC6R2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC5R2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC4R2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC3R2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC2R2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC1R2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC8R7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC7R7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC6R7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC5R7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC4R7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC3R7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC2R7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC1R7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC8R8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC1R8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC5R8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC4R8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC6R8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC3R8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC7R8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileC2R8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TileMenu
        '
        Me.TileMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.TileMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CastlingItem})
        Me.TileMenu.Name = StringDecoder.GetString(1046112659)
        Me.TileMenu.Size = New System.Drawing.Size(107, 26)
        Me.TileMenu.Tag = ""
        '
        'CastlingItem
        '
        Me.CastlingItem.Name = StringDecoder.GetString(1046112683)
        Me.CastlingItem.Size = New System.Drawing.Size(106, 22)
        Me.CastlingItem.Text = StringDecoder.GetString(1046112708)
        '
        'CheckTimer
        '
        Me.CheckTimer.Interval = 1000
        '
        'StatusBar
        '
        Me.StatusBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StatusBar.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabelOne, Me.StatusLabelTwo})
        Me.StatusBar.Location = New System.Drawing.Point(0, 308)
        Me.StatusBar.Name = StringDecoder.GetString(1046112721)
        Me.StatusBar.Size = New System.Drawing.Size(318, 22)
        Me.StatusBar.TabIndex = 36
        Me.StatusBar.Text = StringDecoder.GetString(1046112721)
        '
        'StatusLabelOne
        '
        Me.StatusLabelOne.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusLabelOne.Name = StringDecoder.GetString(1046112740)
        Me.StatusLabelOne.Size = New System.Drawing.Size(35, 17)
        Me.StatusLabelOne.Text = StringDecoder.GetString(1046112755)
        '
        'StatusLabelTwo
        '
        Me.StatusLabelTwo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusLabelTwo.Name = StringDecoder.GetString(1046112766)
        Me.StatusLabelTwo.Size = New System.Drawing.Size(19, 17)
        Me.StatusLabelTwo.Text = StringDecoder.GetString(1046112779)
        '
        'MainMenu
        '
        Me.MainMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GameMenu, Me.EditMenu, Me.HelpMenu, Me.ManualMenu})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = StringDecoder.GetString(1046112788)
        Me.MainMenu.Size = New System.Drawing.Size(318, 24)
        Me.MainMenu.TabIndex = 37
        Me.MainMenu.Text = StringDecoder.GetString(1046112788)
        '
        'GameMenu
        '
        Me.GameMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewGameItem, Me.ExitItem})
        Me.GameMenu.Name = StringDecoder.GetString(1046112805)
        Me.GameMenu.Size = New System.Drawing.Size(37, 20)
        Me.GameMenu.Text = StringDecoder.GetString(1046112833)
        '
        'NewGameItem
        '
        Me.NewGameItem.Name = StringDecoder.GetString(1046112845)
        Me.NewGameItem.Size = New System.Drawing.Size(98, 22)
        Me.NewGameItem.Text = StringDecoder.GetString(1046112872)
        '
        'ExitItem
        '
        Me.ExitItem.Name = StringDecoder.GetString(1046112883)
        Me.ExitItem.Size = New System.Drawing.Size(98, 22)
        Me.ExitItem.Text = StringDecoder.GetString(1046112911)
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoItem})
        Me.EditMenu.Name = StringDecoder.GetString(1046112923)
        Me.EditMenu.Size = New System.Drawing.Size(39, 20)
        Me.EditMenu.Text = StringDecoder.GetString(1046112951)
        '
        'UndoItem
        '
        Me.UndoItem.Name = StringDecoder.GetString(1046112963)
        Me.UndoItem.Size = New System.Drawing.Size(103, 22)
        Me.UndoItem.Text = StringDecoder.GetString(1046112991)
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LogItem, Me.HintItem, Me.BlackPlayerItem, Me.WhitePlayerItem})
        Me.HelpMenu.Name = StringDecoder.GetString(1046113003)
        Me.HelpMenu.Size = New System.Drawing.Size(46, 20)
        Me.HelpMenu.Text = StringDecoder.GetString(1046113032)
        '
        'LogItem
        '
        Me.LogItem.Name = StringDecoder.GetString(1046113045)
        Me.LogItem.Size = New System.Drawing.Size(157, 22)
        Me.LogItem.Text = StringDecoder.GetString(1046113076)
        '
        'HintItem
        '
        Me.HintItem.Name = StringDecoder.GetString(1046113091)
        Me.HintItem.Size = New System.Drawing.Size(157, 22)
        Me.HintItem.Text = StringDecoder.GetString(1046113119)
        '
        'BlackPlayerItem
        '
        Me.BlackPlayerItem.Name = StringDecoder.GetString(1046113131)
        Me.BlackPlayerItem.Size = New System.Drawing.Size(157, 22)
        Me.BlackPlayerItem.Text = StringDecoder.GetString(1046113163)
        '
        'WhitePlayerItem
        '
        Me.WhitePlayerItem.Name = StringDecoder.GetString(1046113180)
        Me.WhitePlayerItem.Size = New System.Drawing.Size(157, 22)
        Me.WhitePlayerItem.Text = StringDecoder.GetString(1046113215)
        '
        'ManualMenu
        '
        Me.ManualMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenManualItem})
        Me.ManualMenu.Name = StringDecoder.GetString(1046113235)
        Me.ManualMenu.Size = New System.Drawing.Size(44, 20)
        Me.ManualMenu.Text = StringDecoder.GetString(1046113263)
        '
        'OpenManualItem
        '
        Me.OpenManualItem.Name = StringDecoder.GetString(1046113275)
        Me.OpenManualItem.Size = New System.Drawing.Size(107, 22)
        Me.OpenManualItem.Text = StringDecoder.GetString(1046113304)
        '
        'DragImage
        '
        Me.DragImage.BackColor = System.Drawing.Color.Transparent
        Me.DragImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.DragImage.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DragImage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DragImage.Location = New System.Drawing.Point(143, 147)
        Me.DragImage.Name = StringDecoder.GetString(1046113329)
        Me.DragImage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DragImage.Size = New System.Drawing.Size(32, 31)
        Me.DragImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.DragImage.TabIndex = 35
        Me.DragImage.TabStop = False
        Me.DragImage.Tag = StringDecoder.GetString(1046113343)
        Me.DragImage.Visible = False
        '
        'TileC1R1
        '
        Me.TileC1R1.BackColor = System.Drawing.Color.Black
        Me.TileC1R1.ContextMenuStrip = Me.TileMenu
        Me.TileC1R1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC1R1.ErrorImage = Nothing
        Me.TileC1R1.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC1R1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC1R1.InitialImage = Nothing
        Me.TileC1R1.Location = New System.Drawing.Point(32, 24)
        Me.TileC1R1.Name = StringDecoder.GetString(1046113352)
        Me.TileC1R1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC1R1.Size = New System.Drawing.Size(32, 31)
        Me.TileC1R1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC1R1.TabIndex = 25
        Me.TileC1R1.TabStop = False
        Me.TileC1R1.Tag = StringDecoder.GetString(1046113368)
        '
        'TileC8R1
        '
        Me.TileC8R1.BackColor = System.Drawing.Color.Black
        Me.TileC8R1.ContextMenuStrip = Me.TileMenu
        Me.TileC8R1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC8R1.ErrorImage = Nothing
        Me.TileC8R1.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC8R1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC8R1.InitialImage = Nothing
        Me.TileC8R1.Location = New System.Drawing.Point(256, 24)
        Me.TileC8R1.Name = StringDecoder.GetString(1046113377)
        Me.TileC8R1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC8R1.Size = New System.Drawing.Size(32, 31)
        Me.TileC8R1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC8R1.TabIndex = 32
        Me.TileC8R1.TabStop = False
        Me.TileC8R1.Tag = StringDecoder.GetString(1046113393)
        '
        'TileC7R1
        '
        Me.TileC7R1.BackColor = System.Drawing.Color.Black
        Me.TileC7R1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC7R1.ErrorImage = Nothing
        Me.TileC7R1.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC7R1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC7R1.InitialImage = Nothing
        Me.TileC7R1.Location = New System.Drawing.Point(224, 24)
        Me.TileC7R1.Name = StringDecoder.GetString(1046113402)
        Me.TileC7R1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC7R1.Size = New System.Drawing.Size(32, 31)
        Me.TileC7R1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC7R1.TabIndex = 31
        Me.TileC7R1.TabStop = False
        Me.TileC7R1.Tag = StringDecoder.GetString(1046113418)
        '
        'TileC6R1
        '
        Me.TileC6R1.BackColor = System.Drawing.Color.Black
        Me.TileC6R1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC6R1.ErrorImage = Nothing
        Me.TileC6R1.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC6R1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC6R1.InitialImage = Nothing
        Me.TileC6R1.Location = New System.Drawing.Point(192, 24)
        Me.TileC6R1.Name = StringDecoder.GetString(1046113427)
        Me.TileC6R1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC6R1.Size = New System.Drawing.Size(32, 31)
        Me.TileC6R1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC6R1.TabIndex = 30
        Me.TileC6R1.TabStop = False
        Me.TileC6R1.Tag = StringDecoder.GetString(1046113443)
        '
        'TileC5R1
        '
        Me.TileC5R1.BackColor = System.Drawing.Color.Black
        Me.TileC5R1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC5R1.ErrorImage = Nothing
        Me.TileC5R1.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC5R1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC5R1.InitialImage = Nothing
        Me.TileC5R1.Location = New System.Drawing.Point(160, 24)
        Me.TileC5R1.Name = StringDecoder.GetString(1046113452)
        Me.TileC5R1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC5R1.Size = New System.Drawing.Size(32, 31)
        Me.TileC5R1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC5R1.TabIndex = 29
        Me.TileC5R1.TabStop = False
        Me.TileC5R1.Tag = StringDecoder.GetString(1046113468)
        '
        'TileC4R1
        '
        Me.TileC4R1.BackColor = System.Drawing.Color.Black
        Me.TileC4R1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC4R1.ErrorImage = Nothing
        Me.TileC4R1.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC4R1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC4R1.InitialImage = Nothing
        Me.TileC4R1.Location = New System.Drawing.Point(128, 24)
        Me.TileC4R1.Name = StringDecoder.GetString(1046113477)
        Me.TileC4R1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC4R1.Size = New System.Drawing.Size(32, 31)
        Me.TileC4R1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC4R1.TabIndex = 28
        Me.TileC4R1.TabStop = False
        Me.TileC4R1.Tag = StringDecoder.GetString(1046113493)
        '
        'TileC3R1
        '
        Me.TileC3R1.BackColor = System.Drawing.Color.Black
        Me.TileC3R1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC3R1.ErrorImage = Nothing
        Me.TileC3R1.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC3R1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC3R1.InitialImage = Nothing
        Me.TileC3R1.Location = New System.Drawing.Point(96, 24)
        Me.TileC3R1.Name = StringDecoder.GetString(1046113502)
        Me.TileC3R1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC3R1.Size = New System.Drawing.Size(32, 31)
        Me.TileC3R1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC3R1.TabIndex = 27
        Me.TileC3R1.TabStop = False
        Me.TileC3R1.Tag = StringDecoder.GetString(1046113518)
        '
        'TileC2R1
        '
        Me.TileC2R1.BackColor = System.Drawing.Color.Black
        Me.TileC2R1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC2R1.ErrorImage = Nothing
        Me.TileC2R1.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC2R1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC2R1.InitialImage = Nothing
        Me.TileC2R1.Location = New System.Drawing.Point(64, 24)
        Me.TileC2R1.Name = StringDecoder.GetString(1046113527)
        Me.TileC2R1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC2R1.Size = New System.Drawing.Size(32, 31)
        Me.TileC2R1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC2R1.TabIndex = 26
        Me.TileC2R1.TabStop = False
        Me.TileC2R1.Tag = StringDecoder.GetString(1046113543)
        '
        'TileC8R2
        '
        Me.TileC8R2.BackColor = System.Drawing.Color.Black
        Me.TileC8R2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC8R2.ErrorImage = Nothing
        Me.TileC8R2.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC8R2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC8R2.InitialImage = Nothing
        Me.TileC8R2.Location = New System.Drawing.Point(256, 56)
        Me.TileC8R2.Name = StringDecoder.GetString(1046113552)
        Me.TileC8R2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC8R2.Size = New System.Drawing.Size(32, 31)
        Me.TileC8R2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC8R2.TabIndex = 24
        Me.TileC8R2.TabStop = False
        Me.TileC8R2.Tag = StringDecoder.GetString(1046113568)
        Me.TileC8R2.Visible = False
        '
        'TileC7R2
        '
        Me.TileC7R2.BackColor = System.Drawing.Color.Black
        Me.TileC7R2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC7R2.ErrorImage = Nothing
        Me.TileC7R2.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC7R2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC7R2.InitialImage = Nothing
        Me.TileC7R2.Location = New System.Drawing.Point(224, 56)
        Me.TileC7R2.Name = StringDecoder.GetString(1046113577)
        Me.TileC7R2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC7R2.Size = New System.Drawing.Size(32, 31)
        Me.TileC7R2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC7R2.TabIndex = 23
        Me.TileC7R2.TabStop = False
        Me.TileC7R2.Tag = StringDecoder.GetString(1046113593)
        Me.TileC7R2.Visible = False
        '
        'TileC6R2
        '
        Me.TileC6R2.BackColor = System.Drawing.Color.Black
        Me.TileC6R2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC6R2.ErrorImage = Nothing
        Me.TileC6R2.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC6R2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC6R2.InitialImage = Nothing
        Me.TileC6R2.Location = New System.Drawing.Point(192, 56)
        Me.TileC6R2.Name = StringDecoder.GetString(1046113602)
        Me.TileC6R2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC6R2.Size = New System.Drawing.Size(32, 31)
        Me.TileC6R2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC6R2.TabIndex = 22
        Me.TileC6R2.TabStop = False
        Me.TileC6R2.Tag = StringDecoder.GetString(1046113618)
        Me.TileC6R2.Visible = False
        '
        'TileC5R2
        '
        Me.TileC5R2.BackColor = System.Drawing.Color.Black
        Me.TileC5R2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC5R2.ErrorImage = Nothing
        Me.TileC5R2.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC5R2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC5R2.InitialImage = Nothing
        Me.TileC5R2.Location = New System.Drawing.Point(160, 56)
        Me.TileC5R2.Name = StringDecoder.GetString(1046113627)
        Me.TileC5R2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC5R2.Size = New System.Drawing.Size(32, 31)
        Me.TileC5R2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC5R2.TabIndex = 21
        Me.TileC5R2.TabStop = False
        Me.TileC5R2.Tag = StringDecoder.GetString(1046113643)
        Me.TileC5R2.Visible = False
        '
        'TileC4R2
        '
        Me.TileC4R2.BackColor = System.Drawing.Color.Black
        Me.TileC4R2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC4R2.ErrorImage = Nothing
        Me.TileC4R2.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC4R2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC4R2.InitialImage = Nothing
        Me.TileC4R2.Location = New System.Drawing.Point(128, 56)
        Me.TileC4R2.Name = StringDecoder.GetString(1046113652)
        Me.TileC4R2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC4R2.Size = New System.Drawing.Size(32, 31)
        Me.TileC4R2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC4R2.TabIndex = 20
        Me.TileC4R2.TabStop = False
        Me.TileC4R2.Tag = StringDecoder.GetString(1046113343)
        Me.TileC4R2.Visible = False
        '
        'TileC3R2
        '
        Me.TileC3R2.BackColor = System.Drawing.Color.Black
        Me.TileC3R2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC3R2.ErrorImage = Nothing
        Me.TileC3R2.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC3R2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC3R2.InitialImage = Nothing
        Me.TileC3R2.Location = New System.Drawing.Point(96, 56)
        Me.TileC3R2.Name = StringDecoder.GetString(1046113668)
        Me.TileC3R2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC3R2.Size = New System.Drawing.Size(32, 31)
        Me.TileC3R2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC3R2.TabIndex = 19
        Me.TileC3R2.TabStop = False
        Me.TileC3R2.Tag = StringDecoder.GetString(1046113684)
        Me.TileC3R2.Visible = False
        '
        'TileC2R2
        '
        Me.TileC2R2.BackColor = System.Drawing.Color.Black
        Me.TileC2R2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC2R2.ErrorImage = Nothing
        Me.TileC2R2.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC2R2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC2R2.InitialImage = Nothing
        Me.TileC2R2.Location = New System.Drawing.Point(64, 56)
        Me.TileC2R2.Name = StringDecoder.GetString(1046113693)
        Me.TileC2R2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC2R2.Size = New System.Drawing.Size(32, 31)
        Me.TileC2R2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC2R2.TabIndex = 18
        Me.TileC2R2.TabStop = False
        Me.TileC2R2.Tag = StringDecoder.GetString(1046113709)
        Me.TileC2R2.Visible = False
        '
        'TileC1R2
        '
        Me.TileC1R2.BackColor = System.Drawing.Color.Black
        Me.TileC1R2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC1R2.ErrorImage = Nothing
        Me.TileC1R2.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC1R2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC1R2.InitialImage = Nothing
        Me.TileC1R2.Location = New System.Drawing.Point(32, 56)
        Me.TileC1R2.Name = StringDecoder.GetString(1046113718)
        Me.TileC1R2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC1R2.Size = New System.Drawing.Size(32, 31)
        Me.TileC1R2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC1R2.TabIndex = 17
        Me.TileC1R2.TabStop = False
        Me.TileC1R2.Tag = StringDecoder.GetString(1046113734)
        Me.TileC1R2.Visible = False
        '
        'TileC8R7
        '
        Me.TileC8R7.BackColor = System.Drawing.Color.White
        Me.TileC8R7.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC8R7.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC8R7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC8R7.Location = New System.Drawing.Point(256, 224)
        Me.TileC8R7.Name = StringDecoder.GetString(1046113743)
        Me.TileC8R7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC8R7.Size = New System.Drawing.Size(32, 31)
        Me.TileC8R7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC8R7.TabIndex = 16
        Me.TileC8R7.TabStop = False
        Me.TileC8R7.Tag = StringDecoder.GetString(1046113759)
        Me.TileC8R7.Visible = False
        '
        'TileC7R7
        '
        Me.TileC7R7.BackColor = System.Drawing.Color.White
        Me.TileC7R7.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC7R7.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC7R7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC7R7.Location = New System.Drawing.Point(224, 224)
        Me.TileC7R7.Name = StringDecoder.GetString(1046113768)
        Me.TileC7R7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC7R7.Size = New System.Drawing.Size(32, 31)
        Me.TileC7R7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC7R7.TabIndex = 15
        Me.TileC7R7.TabStop = False
        Me.TileC7R7.Tag = StringDecoder.GetString(1046113784)
        Me.TileC7R7.Visible = False
        '
        'TileC6R7
        '
        Me.TileC6R7.BackColor = System.Drawing.Color.White
        Me.TileC6R7.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC6R7.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC6R7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC6R7.Location = New System.Drawing.Point(192, 224)
        Me.TileC6R7.Name = StringDecoder.GetString(1046113793)
        Me.TileC6R7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC6R7.Size = New System.Drawing.Size(32, 31)
        Me.TileC6R7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC6R7.TabIndex = 14
        Me.TileC6R7.TabStop = False
        Me.TileC6R7.Tag = StringDecoder.GetString(1046113809)
        Me.TileC6R7.Visible = False
        '
        'TileC5R7
        '
        Me.TileC5R7.BackColor = System.Drawing.Color.White
        Me.TileC5R7.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC5R7.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC5R7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC5R7.Location = New System.Drawing.Point(160, 224)
        Me.TileC5R7.Name = StringDecoder.GetString(1046113818)
        Me.TileC5R7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC5R7.Size = New System.Drawing.Size(32, 31)
        Me.TileC5R7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC5R7.TabIndex = 13
        Me.TileC5R7.TabStop = False
        Me.TileC5R7.Tag = StringDecoder.GetString(1046113834)
        Me.TileC5R7.Visible = False
        '
        'TileC4R7
        '
        Me.TileC4R7.BackColor = System.Drawing.Color.White
        Me.TileC4R7.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC4R7.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC4R7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC4R7.Location = New System.Drawing.Point(128, 223)
        Me.TileC4R7.Name = StringDecoder.GetString(1046113843)
        Me.TileC4R7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC4R7.Size = New System.Drawing.Size(32, 32)
        Me.TileC4R7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC4R7.TabIndex = 12
        Me.TileC4R7.TabStop = False
        Me.TileC4R7.Tag = StringDecoder.GetString(1046113859)
        Me.TileC4R7.Visible = False
        '
        'TileC3R7
        '
        Me.TileC3R7.BackColor = System.Drawing.Color.White
        Me.TileC3R7.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC3R7.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC3R7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC3R7.Location = New System.Drawing.Point(96, 224)
        Me.TileC3R7.Name = StringDecoder.GetString(1046113868)
        Me.TileC3R7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC3R7.Size = New System.Drawing.Size(32, 31)
        Me.TileC3R7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC3R7.TabIndex = 11
        Me.TileC3R7.TabStop = False
        Me.TileC3R7.Tag = StringDecoder.GetString(1046113884)
        Me.TileC3R7.Visible = False
        '
        'TileC2R7
        '
        Me.TileC2R7.BackColor = System.Drawing.Color.White
        Me.TileC2R7.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC2R7.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC2R7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC2R7.Location = New System.Drawing.Point(64, 224)
        Me.TileC2R7.Name = StringDecoder.GetString(1046113893)
        Me.TileC2R7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC2R7.Size = New System.Drawing.Size(32, 31)
        Me.TileC2R7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC2R7.TabIndex = 10
        Me.TileC2R7.TabStop = False
        Me.TileC2R7.Tag = StringDecoder.GetString(1046113909)
        Me.TileC2R7.Visible = False
        '
        'TileC1R7
        '
        Me.TileC1R7.BackColor = System.Drawing.Color.White
        Me.TileC1R7.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC1R7.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC1R7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC1R7.Location = New System.Drawing.Point(32, 224)
        Me.TileC1R7.Name = StringDecoder.GetString(1046113918)
        Me.TileC1R7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC1R7.Size = New System.Drawing.Size(32, 31)
        Me.TileC1R7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC1R7.TabIndex = 9
        Me.TileC1R7.TabStop = False
        Me.TileC1R7.Tag = StringDecoder.GetString(1046113933)
        Me.TileC1R7.Visible = False
        '
        'TileC8R8
        '
        Me.TileC8R8.BackColor = System.Drawing.Color.White
        Me.TileC8R8.ContextMenuStrip = Me.TileMenu
        Me.TileC8R8.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC8R8.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC8R8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC8R8.Location = New System.Drawing.Point(256, 256)
        Me.TileC8R8.Name = StringDecoder.GetString(1046113941)
        Me.TileC8R8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC8R8.Size = New System.Drawing.Size(32, 31)
        Me.TileC8R8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC8R8.TabIndex = 8
        Me.TileC8R8.TabStop = False
        Me.TileC8R8.Tag = StringDecoder.GetString(1046113956)
        Me.TileC8R8.Visible = False
        '
        'TileC1R8
        '
        Me.TileC1R8.BackColor = System.Drawing.Color.White
        Me.TileC1R8.ContextMenuStrip = Me.TileMenu
        Me.TileC1R8.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC1R8.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC1R8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC1R8.Location = New System.Drawing.Point(32, 256)
        Me.TileC1R8.Name = StringDecoder.GetString(1046113964)
        Me.TileC1R8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC1R8.Size = New System.Drawing.Size(32, 31)
        Me.TileC1R8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC1R8.TabIndex = 1
        Me.TileC1R8.TabStop = False
        Me.TileC1R8.Tag = StringDecoder.GetString(1046113979)
        Me.TileC1R8.Visible = False
        '
        'TileC5R8
        '
        Me.TileC5R8.BackColor = System.Drawing.Color.White
        Me.TileC5R8.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC5R8.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC5R8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC5R8.Location = New System.Drawing.Point(160, 256)
        Me.TileC5R8.Name = StringDecoder.GetString(1046113987)
        Me.TileC5R8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC5R8.Size = New System.Drawing.Size(32, 31)
        Me.TileC5R8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC5R8.TabIndex = 5
        Me.TileC5R8.TabStop = False
        Me.TileC5R8.Tag = StringDecoder.GetString(1046114002)
        Me.TileC5R8.Visible = False
        '
        'TileC4R8
        '
        Me.TileC4R8.BackColor = System.Drawing.Color.White
        Me.TileC4R8.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC4R8.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC4R8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC4R8.Location = New System.Drawing.Point(128, 256)
        Me.TileC4R8.Name = StringDecoder.GetString(1046114010)
        Me.TileC4R8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC4R8.Size = New System.Drawing.Size(32, 31)
        Me.TileC4R8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC4R8.TabIndex = 4
        Me.TileC4R8.TabStop = False
        Me.TileC4R8.Tag = StringDecoder.GetString(1046114025)
        Me.TileC4R8.Visible = False
        '
        'TileC6R8
        '
        Me.TileC6R8.BackColor = System.Drawing.Color.White
        Me.TileC6R8.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC6R8.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC6R8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC6R8.Location = New System.Drawing.Point(192, 256)
        Me.TileC6R8.Name = StringDecoder.GetString(1046114033)
        Me.TileC6R8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC6R8.Size = New System.Drawing.Size(32, 31)
        Me.TileC6R8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC6R8.TabIndex = 6
        Me.TileC6R8.TabStop = False
        Me.TileC6R8.Tag = StringDecoder.GetString(1046114048)
        Me.TileC6R8.Visible = False
        '
        'TileC3R8
        '
        Me.TileC3R8.BackColor = System.Drawing.Color.White
        Me.TileC3R8.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC3R8.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC3R8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC3R8.Location = New System.Drawing.Point(96, 256)
        Me.TileC3R8.Name = StringDecoder.GetString(1046114056)
        Me.TileC3R8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC3R8.Size = New System.Drawing.Size(32, 31)
        Me.TileC3R8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC3R8.TabIndex = 3
        Me.TileC3R8.TabStop = False
        Me.TileC3R8.Tag = StringDecoder.GetString(1046114071)
        Me.TileC3R8.Visible = False
        '
        'TileC7R8
        '
        Me.TileC7R8.BackColor = System.Drawing.Color.White
        Me.TileC7R8.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC7R8.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC7R8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC7R8.Location = New System.Drawing.Point(224, 256)
        Me.TileC7R8.Name = StringDecoder.GetString(1046114079)
        Me.TileC7R8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC7R8.Size = New System.Drawing.Size(32, 31)
        Me.TileC7R8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC7R8.TabIndex = 7
        Me.TileC7R8.TabStop = False
        Me.TileC7R8.Tag = StringDecoder.GetString(1046114094)
        Me.TileC7R8.Visible = False
        '
        'TileC2R8
        '
        Me.TileC2R8.BackColor = System.Drawing.Color.White
        Me.TileC2R8.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileC2R8.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileC2R8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TileC2R8.Location = New System.Drawing.Point(64, 256)
        Me.TileC2R8.Name = StringDecoder.GetString(1046114102)
        Me.TileC2R8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TileC2R8.Size = New System.Drawing.Size(32, 31)
        Me.TileC2R8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TileC2R8.TabIndex = 2
        Me.TileC2R8.TabStop = False
        Me.TileC2R8.Tag = StringDecoder.GetString(1046114117)
        Me.TileC2R8.Visible = False
        '
        'MainForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(318, 330)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.DragImage)
        Me.Controls.Add(Me.TileC1R1)
        Me.Controls.Add(Me.TileC8R1)
        Me.Controls.Add(Me.TileC7R1)
        Me.Controls.Add(Me.TileC6R1)
        Me.Controls.Add(Me.TileC5R1)
        Me.Controls.Add(Me.TileC4R1)
        Me.Controls.Add(Me.TileC3R1)
        Me.Controls.Add(Me.TileC2R1)
        Me.Controls.Add(Me.TileC8R2)
        Me.Controls.Add(Me.TileC7R2)
        Me.Controls.Add(Me.TileC6R2)
        Me.Controls.Add(Me.TileC5R2)
        Me.Controls.Add(Me.TileC4R2)
        Me.Controls.Add(Me.TileC3R2)
        Me.Controls.Add(Me.TileC2R2)
        Me.Controls.Add(Me.TileC1R2)
        Me.Controls.Add(Me.TileC8R7)
        Me.Controls.Add(Me.TileC7R7)
        Me.Controls.Add(Me.TileC6R7)
        Me.Controls.Add(Me.TileC5R7)
        Me.Controls.Add(Me.TileC4R7)
        Me.Controls.Add(Me.TileC3R7)
        Me.Controls.Add(Me.TileC2R7)
        Me.Controls.Add(Me.TileC1R7)
        Me.Controls.Add(Me.TileC8R8)
        Me.Controls.Add(Me.TileC1R8)
        Me.Controls.Add(Me.TileC5R8)
        Me.Controls.Add(Me.TileC4R8)
        Me.Controls.Add(Me.TileC6R8)
        Me.Controls.Add(Me.TileC3R8)
        Me.Controls.Add(Me.TileC7R8)
        Me.Controls.Add(Me.TileC2R8)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font(StringDecoder.GetString(1046113317), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(20, 20)
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = StringDecoder.GetString(1046114125)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = StringDecoder.GetString(1046114140)
        Me.TileMenu.ResumeLayout(False)
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        CType(Me.DragImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC1R1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC8R1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC7R1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC6R1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC5R1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC4R1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC3R1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC2R1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC8R2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC7R2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC6R2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC5R2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC4R2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC3R2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC2R2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC1R2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC8R7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC7R7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC6R7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC5R7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC4R7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC3R7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC2R7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC1R7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC8R8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC1R8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC5R8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC4R8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC6R8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC3R8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC7R8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileC2R8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
