Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents _B_Exit As System.Windows.Forms.Button
    Friend WithEvents _B_HideMain As System.Windows.Forms.Button
    Friend WithEvents _B_HidePic As System.Windows.Forms.Button
    Friend WithEvents _B_Opt As System.Windows.Forms.Button
    Friend WithEvents _B_Run As System.Windows.Forms.Button
    Friend WithEvents _CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _FLP As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents _LB_Dir As System.Windows.Forms.ListBox
    Friend WithEvents _LB_File As System.Windows.Forms.ListBox
    Friend WithEvents _MI_End As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _MI_Hide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _MI_ReDisp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _MI_Reset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _MI_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _MI_Start As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _MI_Stop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _NI As System.Windows.Forms.NotifyIcon
    Friend WithEvents _P1 As System.Windows.Forms.Panel
    Friend WithEvents _Prg As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents _SC1 As System.Windows.Forms.SplitContainer
    Friend WithEvents _SC2 As System.Windows.Forms.SplitContainer
    Friend WithEvents _Sep01 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _Sep02 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _Sts As System.Windows.Forms.StatusStrip
    Friend WithEvents _Sts1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _Sts_Dummy As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _Tim As System.Windows.Forms.Timer
    Friend WithEvents _TT As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me._B_Exit = New System.Windows.Forms.Button
        Me._B_HideMain = New System.Windows.Forms.Button
        Me._B_HidePic = New System.Windows.Forms.Button
        Me._B_Opt = New System.Windows.Forms.Button
        Me._B_Run = New System.Windows.Forms.Button
        Me._CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._MI_Start = New System.Windows.Forms.ToolStripMenuItem
        Me._MI_Stop = New System.Windows.Forms.ToolStripMenuItem
        Me._MI_Hide = New System.Windows.Forms.ToolStripMenuItem
        Me._MI_ReDisp = New System.Windows.Forms.ToolStripMenuItem
        Me._Sep02 = New System.Windows.Forms.ToolStripSeparator
        Me._MI_Setting = New System.Windows.Forms.ToolStripMenuItem
        Me._MI_Reset = New System.Windows.Forms.ToolStripMenuItem
        Me._Sep01 = New System.Windows.Forms.ToolStripSeparator
        Me._MI_End = New System.Windows.Forms.ToolStripMenuItem
        Me._FLP = New System.Windows.Forms.FlowLayoutPanel
        Me._LB_Dir = New System.Windows.Forms.ListBox
        Me._LB_File = New System.Windows.Forms.ListBox
        Me._NI = New System.Windows.Forms.NotifyIcon(Me.components)
        Me._P1 = New System.Windows.Forms.Panel
        Me._SC1 = New System.Windows.Forms.SplitContainer
        Me._SC2 = New System.Windows.Forms.SplitContainer
        Me._Prg = New System.Windows.Forms.ToolStripProgressBar
        Me._Sts = New System.Windows.Forms.StatusStrip
        Me._Sts1 = New System.Windows.Forms.ToolStripStatusLabel
        Me._Tim = New System.Windows.Forms.Timer(Me.components)
        Me._TT = New System.Windows.Forms.ToolTip(Me.components)
        Me._CMS.SuspendLayout()
        Me._FLP.SuspendLayout()
        Me._P1.SuspendLayout()
        Me._SC1.Panel1.SuspendLayout()
        Me._SC1.Panel2.SuspendLayout()
        Me._SC1.SuspendLayout()
        Me._SC2.Panel1.SuspendLayout()
        Me._SC2.Panel2.SuspendLayout()
        Me._SC2.SuspendLayout()
        Me._Sts.SuspendLayout()
        Me.SuspendLayout()
        '
        '_B_Exit
        '
        Me._B_Exit.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._B_Exit.BackColor = System.Drawing.Color.DimGray
        Me._B_Exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._B_Exit.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._B_Exit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._B_Exit.Location = New System.Drawing.Point(120, 0)
        Me._B_Exit.Margin = New System.Windows.Forms.Padding(0)
        Me._B_Exit.Name = "_B_Exit"
        Me._B_Exit.Size = New System.Drawing.Size(22, 22)
        Me._B_Exit.TabIndex = 5
        Me._B_Exit.Text = "×"
        Me._TT.SetToolTip(Me._B_Exit, "ﾌﾟﾛｸﾞﾗﾑの終了")
        Me._B_Exit.UseVisualStyleBackColor = False
        '
        '_B_HideMain
        '
        Me._B_HideMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._B_HideMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._B_HideMain.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._B_HideMain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._B_HideMain.Location = New System.Drawing.Point(98, 0)
        Me._B_HideMain.Margin = New System.Windows.Forms.Padding(0)
        Me._B_HideMain.Name = "_B_HideMain"
        Me._B_HideMain.Size = New System.Drawing.Size(22, 22)
        Me._B_HideMain.TabIndex = 4
        Me._B_HideMain.Text = "_"
        Me._TT.SetToolTip(Me._B_HideMain, "このｳｨﾝﾄﾞｳを隠す")
        Me._B_HideMain.UseVisualStyleBackColor = False
        '
        '_B_HidePic
        '
        Me._B_HidePic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._B_HidePic.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._B_HidePic.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._B_HidePic.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._B_HidePic.Location = New System.Drawing.Point(76, 0)
        Me._B_HidePic.Margin = New System.Windows.Forms.Padding(0)
        Me._B_HidePic.Name = "_B_HidePic"
        Me._B_HidePic.Size = New System.Drawing.Size(22, 22)
        Me._B_HidePic.TabIndex = 3
        Me._B_HidePic.Text = "隠"
        Me._TT.SetToolTip(Me._B_HidePic, "画像ｳｨﾝﾄﾞｳを隠す")
        Me._B_HidePic.UseVisualStyleBackColor = False
        '
        '_B_Opt
        '
        Me._B_Opt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._B_Opt.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._B_Opt.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._B_Opt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._B_Opt.Location = New System.Drawing.Point(54, 0)
        Me._B_Opt.Margin = New System.Windows.Forms.Padding(0)
        Me._B_Opt.Name = "_B_Opt"
        Me._B_Opt.Size = New System.Drawing.Size(22, 22)
        Me._B_Opt.TabIndex = 2
        Me._B_Opt.Text = "設"
        Me._TT.SetToolTip(Me._B_Opt, "設定")
        Me._B_Opt.UseVisualStyleBackColor = False
        '
        '_B_Run
        '
        Me._B_Run.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._B_Run.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._B_Run.Font = New System.Drawing.Font("ＭＳ 明朝", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._B_Run.ForeColor = System.Drawing.Color.Red
        Me._B_Run.Location = New System.Drawing.Point(0, 0)
        Me._B_Run.Margin = New System.Windows.Forms.Padding(0)
        Me._B_Run.Name = "_B_Run"
        Me._B_Run.Size = New System.Drawing.Size(54, 22)
        Me._B_Run.TabIndex = 1
        Me._B_Run.Text = "始"
        Me._TT.SetToolTip(Me._B_Run, "ｽﾗｲﾄﾞｼｮｰ開始/停止")
        Me._B_Run.UseVisualStyleBackColor = False
        '
        '_CMS
        '
        Me._CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._MI_Start, Me._MI_Stop, Me._MI_Hide, Me._MI_ReDisp, Me._Sep02, Me._MI_Setting, Me._MI_Reset, Me._Sep01, Me._MI_End})
        Me._CMS.Name = "_CMS"
        Me._CMS.Size = New System.Drawing.Size(126, 170)
        '
        '_MI_Start
        '
        Me._MI_Start.Name = "_MI_Start"
        Me._MI_Start.Size = New System.Drawing.Size(125, 22)
        Me._MI_Start.Text = "開始"
        '
        '_MI_Stop
        '
        Me._MI_Stop.Name = "_MI_Stop"
        Me._MI_Stop.Size = New System.Drawing.Size(125, 22)
        Me._MI_Stop.Text = "停止"
        '
        '_MI_Hide
        '
        Me._MI_Hide.Name = "_MI_Hide"
        Me._MI_Hide.Size = New System.Drawing.Size(125, 22)
        Me._MI_Hide.Text = "隠す"
        '
        '_MI_ReDisp
        '
        Me._MI_ReDisp.Name = "_MI_ReDisp"
        Me._MI_ReDisp.Size = New System.Drawing.Size(125, 22)
        Me._MI_ReDisp.Text = "再表示"
        '
        '_Sep02
        '
        Me._Sep02.Name = "_Sep02"
        Me._Sep02.Size = New System.Drawing.Size(122, 6)
        '
        '_MI_Setting
        '
        Me._MI_Setting.Name = "_MI_Setting"
        Me._MI_Setting.Size = New System.Drawing.Size(125, 22)
        Me._MI_Setting.Text = "設定"
        '
        '_MI_Reset
        '
        Me._MI_Reset.Name = "_MI_Reset"
        Me._MI_Reset.Size = New System.Drawing.Size(125, 22)
        Me._MI_Reset.Text = "フックリセット"
        '
        '_Sep01
        '
        Me._Sep01.Name = "_Sep01"
        Me._Sep01.Size = New System.Drawing.Size(122, 6)
        '
        '_MI_End
        '
        Me._MI_End.Name = "_MI_End"
        Me._MI_End.Size = New System.Drawing.Size(125, 22)
        Me._MI_End.Text = "終了"
        '
        '_FLP
        '
        Me._FLP.Controls.Add(Me._B_Run)
        Me._FLP.Controls.Add(Me._B_Opt)
        Me._FLP.Controls.Add(Me._B_HidePic)
        Me._FLP.Controls.Add(Me._B_HideMain)
        Me._FLP.Controls.Add(Me._B_Exit)
        Me._FLP.Dock = System.Windows.Forms.DockStyle.Fill
        Me._FLP.Location = New System.Drawing.Point(0, 0)
        Me._FLP.Name = "_FLP"
        Me._FLP.Size = New System.Drawing.Size(140, 22)
        Me._FLP.TabIndex = 0
        Me._FLP.WrapContents = False
        '
        '_LB_Dir
        '
        Me._LB_Dir.Dock = System.Windows.Forms.DockStyle.Fill
        Me._LB_Dir.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LB_Dir.FormattingEnabled = True
        Me._LB_Dir.IntegralHeight = False
        Me._LB_Dir.ItemHeight = 15
        Me._LB_Dir.Location = New System.Drawing.Point(0, 0)
        Me._LB_Dir.Name = "_LB_Dir"
        Me._LB_Dir.Size = New System.Drawing.Size(96, 116)
        Me._LB_Dir.TabIndex = 1
        '
        '_LB_File
        '
        Me._LB_File.BackColor = System.Drawing.Color.White
        Me._LB_File.Dock = System.Windows.Forms.DockStyle.Fill
        Me._LB_File.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LB_File.ForeColor = System.Drawing.Color.Black
        Me._LB_File.FormattingEnabled = True
        Me._LB_File.HorizontalScrollbar = True
        Me._LB_File.IntegralHeight = False
        Me._LB_File.ItemHeight = 15
        Me._LB_File.Location = New System.Drawing.Point(0, 0)
        Me._LB_File.Name = "_LB_File"
        Me._LB_File.ScrollAlwaysVisible = True
        Me._LB_File.Size = New System.Drawing.Size(140, 93)
        Me._LB_File.TabIndex = 6
        '
        '_NI
        '
        Me._NI.ContextMenuStrip = Me._CMS
        Me._NI.Icon = CType(resources.GetObject("_NI.Icon"), System.Drawing.Icon)
        Me._NI.Text = "おざなりスライドショー"
        '
        '_P1
        '
        Me._P1.BackColor = System.Drawing.Color.Cyan
        Me._P1.Controls.Add(Me._SC1)
        Me._P1.Dock = System.Windows.Forms.DockStyle.Fill
        Me._P1.Location = New System.Drawing.Point(0, 0)
        Me._P1.Name = "_P1"
        Me._P1.Size = New System.Drawing.Size(237, 116)
        Me._P1.TabIndex = 1
        '
        '_SC1
        '
        Me._SC1.BackColor = System.Drawing.SystemColors.Control
        Me._SC1.Dock = System.Windows.Forms.DockStyle.Fill
        Me._SC1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me._SC1.IsSplitterFixed = True
        Me._SC1.Location = New System.Drawing.Point(0, 0)
        Me._SC1.Margin = New System.Windows.Forms.Padding(0)
        Me._SC1.Name = "_SC1"
        '
        '_SC1.Panel1
        '
        Me._SC1.Panel1.Controls.Add(Me._LB_Dir)
        Me._SC1.Panel1MinSize = 10
        '
        '_SC1.Panel2
        '
        Me._SC1.Panel2.Controls.Add(Me._SC2)
        Me._SC1.Size = New System.Drawing.Size(237, 116)
        Me._SC1.SplitterDistance = 96
        Me._SC1.SplitterWidth = 1
        Me._SC1.TabIndex = 0
        '
        '_SC2
        '
        Me._SC2.BackColor = System.Drawing.SystemColors.Control
        Me._SC2.Dock = System.Windows.Forms.DockStyle.Fill
        Me._SC2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me._SC2.IsSplitterFixed = True
        Me._SC2.Location = New System.Drawing.Point(0, 0)
        Me._SC2.Margin = New System.Windows.Forms.Padding(0)
        Me._SC2.Name = "_SC2"
        Me._SC2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        '_SC2.Panel1
        '
        Me._SC2.Panel1.Controls.Add(Me._FLP)
        Me._SC2.Panel1MinSize = 2
        '
        '_SC2.Panel2
        '
        Me._SC2.Panel2.Controls.Add(Me._LB_File)
        Me._SC2.Panel2MinSize = 2
        Me._SC2.Size = New System.Drawing.Size(140, 116)
        Me._SC2.SplitterDistance = 22
        Me._SC2.SplitterWidth = 1
        Me._SC2.TabIndex = 0
        '
        '_Prg
        '
        Me._Prg.BackColor = System.Drawing.SystemColors.Control
        Me._Prg.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me._Prg.Name = "_Prg"
        Me._Prg.Size = New System.Drawing.Size(80, 21)
        Me._Prg.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        '_Sts
        '
        Me._Sts.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Sts.GripMargin = New System.Windows.Forms.Padding(0)
        Me._Sts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Prg, Me._Sts1})
        Me._Sts.Location = New System.Drawing.Point(0, 116)
        Me._Sts.Name = "_Sts"
        Me._Sts.ShowItemToolTips = True
        Me._Sts.Size = New System.Drawing.Size(237, 22)
        Me._Sts.SizingGrip = False
        Me._Sts.TabIndex = 1
        '
        '_Sts1
        '
        Me._Sts1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me._Sts1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._Sts1.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me._Sts1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me._Sts1.Name = "_Sts1"
        Me._Sts1.Size = New System.Drawing.Size(142, 21)
        Me._Sts1.Spring = True
        Me._Sts1.Text = "size/position"
        Me._Sts1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._Sts1.ToolTipText = "original image size"
        '
        'FormMain
        '
        Me.AcceptButton = Me._B_Run
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me._B_Exit
        Me.ClientSize = New System.Drawing.Size(237, 138)
        Me.ContextMenuStrip = Me._CMS
        Me.ControlBox = False
        Me.Controls.Add(Me._P1)
        Me.Controls.Add(Me._Sts)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(200, 150)
        Me.Name = "FormMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "OzSlideShow"
        Me.TopMost = True
        Me._CMS.ResumeLayout(False)
        Me._FLP.ResumeLayout(False)
        Me._P1.ResumeLayout(False)
        Me._SC1.Panel1.ResumeLayout(False)
        Me._SC1.Panel2.ResumeLayout(False)
        Me._SC1.ResumeLayout(False)
        Me._SC2.Panel1.ResumeLayout(False)
        Me._SC2.Panel2.ResumeLayout(False)
        Me._SC2.ResumeLayout(False)
        Me._Sts.ResumeLayout(False)
        Me._Sts.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
