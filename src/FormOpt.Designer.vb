<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOpt
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOpt))
        Me._B_Close = New System.Windows.Forms.Button()
        Me._CbBx_Disp = New System.Windows.Forms.ComboBox()
        Me._ChkB_Cont = New System.Windows.Forms.CheckBox()
        Me._ChkB_Effect = New System.Windows.Forms.CheckBox()
        Me._ChkB_File = New System.Windows.Forms.CheckBox()
        Me._ChkB_MainTop = New System.Windows.Forms.CheckBox()
        Me._ChkB_MinStart = New System.Windows.Forms.CheckBox()
        Me._ChkB_NextIcon = New System.Windows.Forms.CheckBox()
        Me._ChkB_RunStart = New System.Windows.Forms.CheckBox()
        Me._GB_FeedLoc = New System.Windows.Forms.GroupBox()
        Me._RB_Feed_Prv = New System.Windows.Forms.RadioButton()
        Me._RB_Feed_Next = New System.Windows.Forms.RadioButton()
        Me._GB_File = New System.Windows.Forms.GroupBox()
        Me._RB_File_LU = New System.Windows.Forms.RadioButton()
        Me._RB_File_LD = New System.Windows.Forms.RadioButton()
        Me._GB_Fit = New System.Windows.Forms.GroupBox()
        Me._RB_Fit_Inner = New System.Windows.Forms.RadioButton()
        Me._RB_Fit_Outer = New System.Windows.Forms.RadioButton()
        Me._GB_MainPos = New System.Windows.Forms.GroupBox()
        Me._RB_Main_RB = New System.Windows.Forms.RadioButton()
        Me._RB_Main_CB = New System.Windows.Forms.RadioButton()
        Me._RB_Main_LB = New System.Windows.Forms.RadioButton()
        Me._RB_Main_RM = New System.Windows.Forms.RadioButton()
        Me._RB_Main_CM = New System.Windows.Forms.RadioButton()
        Me._RB_Main_LM = New System.Windows.Forms.RadioButton()
        Me._RB_Main_RT = New System.Windows.Forms.RadioButton()
        Me._RB_Main_CT = New System.Windows.Forms.RadioButton()
        Me._RB_Main_LT = New System.Windows.Forms.RadioButton()
        Me._GB_NextIcon = New System.Windows.Forms.GroupBox()
        Me._UD_NextIconSize = New OzUD.OzUD()
        Me._L10 = New System.Windows.Forms.Label()
        Me._RB_NextIcon_Left = New System.Windows.Forms.RadioButton()
        Me._RB_NextIcon_Right = New System.Windows.Forms.RadioButton()
        Me._GB_PicPos = New System.Windows.Forms.GroupBox()
        Me._RB_Pic_RB = New System.Windows.Forms.RadioButton()
        Me._RB_Pic_CB = New System.Windows.Forms.RadioButton()
        Me._RB_Pic_LB = New System.Windows.Forms.RadioButton()
        Me._RB_Pic_RM = New System.Windows.Forms.RadioButton()
        Me._RB_Pic_CM = New System.Windows.Forms.RadioButton()
        Me._RB_Pic_LM = New System.Windows.Forms.RadioButton()
        Me._RB_Pic_RT = New System.Windows.Forms.RadioButton()
        Me._RB_Pic_CT = New System.Windows.Forms.RadioButton()
        Me._RB_Pic_LT = New System.Windows.Forms.RadioButton()
        Me._GB_Size = New System.Windows.Forms.GroupBox()
        Me._RB_Size_Box = New System.Windows.Forms.RadioButton()
        Me._RB_Size_Full = New System.Windows.Forms.RadioButton()
        Me._RB_Size_Org = New System.Windows.Forms.RadioButton()
        Me._GB_ZOrd = New System.Windows.Forms.GroupBox()
        Me._RB_ZOrd_Top = New System.Windows.Forms.RadioButton()
        Me._RB_ZOrd_Norm = New System.Windows.Forms.RadioButton()
        Me._RB_ZOrd_Back = New System.Windows.Forms.RadioButton()
        Me._L01 = New System.Windows.Forms.Label()
        Me._L02 = New System.Windows.Forms.Label()
        Me._L06 = New System.Windows.Forms.Label()
        Me._L07 = New System.Windows.Forms.Label()
        Me._L08 = New System.Windows.Forms.Label()
        Me._L09 = New System.Windows.Forms.Label()
        Me._L12 = New System.Windows.Forms.Label()
        Me._L13 = New System.Windows.Forms.Label()
        Me._TB_Pass = New System.Windows.Forms.TextBox()
        Me._TT = New System.Windows.Forms.ToolTip(Me.components)
        Me._UD_BoxH = New OzUD.OzUD()
        Me._UD_BoxW = New OzUD.OzUD()
        Me._UD_MainOpa = New OzUD.OzUD()
        Me._UD_PicOpa = New OzUD.OzUD()
        Me._UD_Time = New OzUD.OzUD()
        Me._ChkB_OpnDblClk = New System.Windows.Forms.CheckBox()
        Me._B_AddL = New System.Windows.Forms.Button()
        Me._B_DelL = New System.Windows.Forms.Button()
        Me._LB_Dir = New System.Windows.Forms.ListBox()
        Me._TV = New OzDirTV.OzDirTreeView()
        Me._GB_Mst = New System.Windows.Forms.GroupBox()
        Me._TB_Mst = New System.Windows.Forms.TextBox()
        Me._B_DelM = New System.Windows.Forms.Button()
        Me._B_AddM = New System.Windows.Forms.Button()
        Me._LB_Master = New System.Windows.Forms.ListBox()
        Me._L_02 = New System.Windows.Forms.Label()
        Me._GB_FeedLoc.SuspendLayout()
        Me._GB_File.SuspendLayout()
        Me._GB_Fit.SuspendLayout()
        Me._GB_MainPos.SuspendLayout()
        Me._GB_NextIcon.SuspendLayout()
        Me._GB_PicPos.SuspendLayout()
        Me._GB_Size.SuspendLayout()
        Me._GB_ZOrd.SuspendLayout()
        Me._GB_Mst.SuspendLayout()
        Me.SuspendLayout()
        '
        '_B_Close
        '
        Me._B_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._B_Close.DialogResult = System.Windows.Forms.DialogResult.OK
        Me._B_Close.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._B_Close.ForeColor = System.Drawing.Color.Black
        Me._B_Close.Location = New System.Drawing.Point(709, 379)
        Me._B_Close.Name = "_B_Close"
        Me._B_Close.Size = New System.Drawing.Size(57, 29)
        Me._B_Close.TabIndex = 50
        Me._B_Close.Text = "閉じる"
        '
        '_CbBx_Disp
        '
        Me._CbBx_Disp.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me._CbBx_Disp.Enabled = False
        Me._CbBx_Disp.FormattingEnabled = True
        Me._CbBx_Disp.Location = New System.Drawing.Point(236, 172)
        Me._CbBx_Disp.Name = "_CbBx_Disp"
        Me._CbBx_Disp.Size = New System.Drawing.Size(74, 20)
        Me._CbBx_Disp.TabIndex = 22
        Me._TT.SetToolTip(Me._CbBx_Disp, "マルチディスプレイの時に表示するモニター")
        '
        '_ChkB_Cont
        '
        Me._ChkB_Cont.BackColor = System.Drawing.SystemColors.ControlLight
        Me._ChkB_Cont.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ChkB_Cont.Checked = True
        Me._ChkB_Cont.CheckState = System.Windows.Forms.CheckState.Checked
        Me._ChkB_Cont.ForeColor = System.Drawing.Color.Blue
        Me._ChkB_Cont.Location = New System.Drawing.Point(168, 206)
        Me._ChkB_Cont.Name = "_ChkB_Cont"
        Me._ChkB_Cont.Size = New System.Drawing.Size(84, 41)
        Me._ChkB_Cont.TabIndex = 24
        Me._ChkB_Cont.Text = "前回終了時から再開"
        Me._ChkB_Cont.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._TT.SetToolTip(Me._ChkB_Cont, "前回終了時のファイルから再開")
        Me._ChkB_Cont.UseVisualStyleBackColor = False
        '
        '_ChkB_Effect
        '
        Me._ChkB_Effect.AutoSize = True
        Me._ChkB_Effect.BackColor = System.Drawing.SystemColors.ControlLight
        Me._ChkB_Effect.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ChkB_Effect.Enabled = False
        Me._ChkB_Effect.ForeColor = System.Drawing.Color.Blue
        Me._ChkB_Effect.Location = New System.Drawing.Point(168, 261)
        Me._ChkB_Effect.Name = "_ChkB_Effect"
        Me._ChkB_Effect.Size = New System.Drawing.Size(84, 16)
        Me._ChkB_Effect.TabIndex = 26
        Me._ChkB_Effect.Text = "クロスフェード"
        Me._ChkB_Effect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ChkB_Effect.UseVisualStyleBackColor = False
        '
        '_ChkB_File
        '
        Me._ChkB_File.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._ChkB_File.AutoSize = True
        Me._ChkB_File.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me._ChkB_File.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ChkB_File.ForeColor = System.Drawing.Color.Black
        Me._ChkB_File.Location = New System.Drawing.Point(9, 14)
        Me._ChkB_File.Name = "_ChkB_File"
        Me._ChkB_File.Size = New System.Drawing.Size(48, 16)
        Me._ChkB_File.TabIndex = 1
        Me._ChkB_File.Text = "表示"
        Me._ChkB_File.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._TT.SetToolTip(Me._ChkB_File, "ファイル名を表示する")
        Me._ChkB_File.UseVisualStyleBackColor = False
        '
        '_ChkB_MainTop
        '
        Me._ChkB_MainTop.AutoSize = True
        Me._ChkB_MainTop.BackColor = System.Drawing.SystemColors.ControlLight
        Me._ChkB_MainTop.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ChkB_MainTop.ForeColor = System.Drawing.Color.Black
        Me._ChkB_MainTop.Location = New System.Drawing.Point(176, 129)
        Me._ChkB_MainTop.Name = "_ChkB_MainTop"
        Me._ChkB_MainTop.Size = New System.Drawing.Size(74, 16)
        Me._ChkB_MainTop.TabIndex = 20
        Me._ChkB_MainTop.Text = "メイン最前"
        Me._ChkB_MainTop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._TT.SetToolTip(Me._ChkB_MainTop, "メインダイアログを最前面にする")
        Me._ChkB_MainTop.UseVisualStyleBackColor = False
        '
        '_ChkB_MinStart
        '
        Me._ChkB_MinStart.AutoSize = True
        Me._ChkB_MinStart.BackColor = System.Drawing.SystemColors.ControlLight
        Me._ChkB_MinStart.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ChkB_MinStart.ForeColor = System.Drawing.Color.Blue
        Me._ChkB_MinStart.Location = New System.Drawing.Point(156, 241)
        Me._ChkB_MinStart.Name = "_ChkB_MinStart"
        Me._ChkB_MinStart.Size = New System.Drawing.Size(96, 16)
        Me._ChkB_MinStart.TabIndex = 25
        Me._ChkB_MinStart.Text = "起動時最小化"
        Me._ChkB_MinStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ChkB_MinStart.UseVisualStyleBackColor = False
        '
        '_ChkB_NextIcon
        '
        Me._ChkB_NextIcon.AutoSize = True
        Me._ChkB_NextIcon.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
        Me._ChkB_NextIcon.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ChkB_NextIcon.ForeColor = System.Drawing.Color.Black
        Me._ChkB_NextIcon.Location = New System.Drawing.Point(11, 15)
        Me._ChkB_NextIcon.Name = "_ChkB_NextIcon"
        Me._ChkB_NextIcon.Size = New System.Drawing.Size(48, 16)
        Me._ChkB_NextIcon.TabIndex = 1
        Me._ChkB_NextIcon.Text = "表示"
        Me._ChkB_NextIcon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._TT.SetToolTip(Me._ChkB_NextIcon, "次の画像のサムネイルの表示する")
        Me._ChkB_NextIcon.UseVisualStyleBackColor = False
        '
        '_ChkB_RunStart
        '
        Me._ChkB_RunStart.AutoSize = True
        Me._ChkB_RunStart.BackColor = System.Drawing.SystemColors.ControlLight
        Me._ChkB_RunStart.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ChkB_RunStart.ForeColor = System.Drawing.Color.Blue
        Me._ChkB_RunStart.Location = New System.Drawing.Point(168, 196)
        Me._ChkB_RunStart.Name = "_ChkB_RunStart"
        Me._ChkB_RunStart.Size = New System.Drawing.Size(84, 16)
        Me._ChkB_RunStart.TabIndex = 23
        Me._ChkB_RunStart.Text = "起動時開始"
        Me._ChkB_RunStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._TT.SetToolTip(Me._ChkB_RunStart, "起動時にスライドショー開始")
        Me._ChkB_RunStart.UseVisualStyleBackColor = False
        '
        '_GB_FeedLoc
        '
        Me._GB_FeedLoc.BackColor = System.Drawing.Color.FromArgb(255, 192, 192)
        Me._GB_FeedLoc.Controls.Add(Me._RB_Feed_Prv)
        Me._GB_FeedLoc.Controls.Add(Me._RB_Feed_Next)
        Me._GB_FeedLoc.ForeColor = System.Drawing.Color.Black
        Me._GB_FeedLoc.Location = New System.Drawing.Point(7, 4)
        Me._GB_FeedLoc.Name = "_GB_FeedLoc"
        Me._GB_FeedLoc.Size = New System.Drawing.Size(109, 35)
        Me._GB_FeedLoc.TabIndex = 1
        Me._GB_FeedLoc.TabStop = False
        Me._GB_FeedLoc.Text = "タイマー送り方向"
        '
        '_RB_Feed_Prv
        '
        Me._RB_Feed_Prv.AutoSize = True
        Me._RB_Feed_Prv.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._RB_Feed_Prv.Location = New System.Drawing.Point(55, 15)
        Me._RB_Feed_Prv.Name = "_RB_Feed_Prv"
        Me._RB_Feed_Prv.Size = New System.Drawing.Size(43, 15)
        Me._RB_Feed_Prv.TabIndex = 1
        Me._RB_Feed_Prv.Text = "前へ"
        '
        '_RB_Feed_Next
        '
        Me._RB_Feed_Next.AutoSize = True
        Me._RB_Feed_Next.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._RB_Feed_Next.Location = New System.Drawing.Point(11, 15)
        Me._RB_Feed_Next.Name = "_RB_Feed_Next"
        Me._RB_Feed_Next.Size = New System.Drawing.Size(43, 15)
        Me._RB_Feed_Next.TabIndex = 0
        Me._RB_Feed_Next.TabStop = True
        Me._RB_Feed_Next.Text = "次へ"
        '
        '_GB_File
        '
        Me._GB_File.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me._GB_File.Controls.Add(Me._ChkB_File)
        Me._GB_File.Controls.Add(Me._RB_File_LU)
        Me._GB_File.Controls.Add(Me._RB_File_LD)
        Me._GB_File.Location = New System.Drawing.Point(7, 290)
        Me._GB_File.Name = "_GB_File"
        Me._GB_File.Size = New System.Drawing.Size(112, 50)
        Me._GB_File.TabIndex = 7
        Me._GB_File.TabStop = False
        Me._GB_File.Text = "ファイル名"
        '
        '_RB_File_LU
        '
        Me._RB_File_LU.AutoSize = True
        Me._RB_File_LU.Enabled = False
        Me._RB_File_LU.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._RB_File_LU.Location = New System.Drawing.Point(13, 32)
        Me._RB_File_LU.Name = "_RB_File_LU"
        Me._RB_File_LU.Size = New System.Drawing.Size(45, 15)
        Me._RB_File_LU.TabIndex = 2
        Me._RB_File_LU.TabStop = True
        Me._RB_File_LU.Text = "左上"
        Me._TT.SetToolTip(Me._RB_File_LU, "ファイル名の表示位置")
        '
        '_RB_File_LD
        '
        Me._RB_File_LD.AutoSize = True
        Me._RB_File_LD.Enabled = False
        Me._RB_File_LD.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._RB_File_LD.Location = New System.Drawing.Point(57, 32)
        Me._RB_File_LD.Name = "_RB_File_LD"
        Me._RB_File_LD.Size = New System.Drawing.Size(45, 15)
        Me._RB_File_LD.TabIndex = 3
        Me._RB_File_LD.Text = "左下"
        Me._TT.SetToolTip(Me._RB_File_LD, "ファイル名の表示位置")
        '
        '_GB_Fit
        '
        Me._GB_Fit.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me._GB_Fit.Controls.Add(Me._RB_Fit_Inner)
        Me._GB_Fit.Controls.Add(Me._RB_Fit_Outer)
        Me._GB_Fit.Enabled = False
        Me._GB_Fit.Location = New System.Drawing.Point(5, 28)
        Me._GB_Fit.Name = "_GB_Fit"
        Me._GB_Fit.Size = New System.Drawing.Size(109, 36)
        Me._GB_Fit.TabIndex = 3
        Me._GB_Fit.TabStop = False
        '
        '_RB_Fit_Inner
        '
        Me._RB_Fit_Inner.AutoSize = True
        Me._RB_Fit_Inner.Location = New System.Drawing.Point(56, 12)
        Me._RB_Fit_Inner.Name = "_RB_Fit_Inner"
        Me._RB_Fit_Inner.Size = New System.Drawing.Size(47, 16)
        Me._RB_Fit_Inner.TabIndex = 1
        Me._RB_Fit_Inner.Text = "内接"
        Me._TT.SetToolTip(Me._RB_Fit_Inner, "ボックスに画像が内接する")
        Me._RB_Fit_Inner.UseVisualStyleBackColor = True
        '
        '_RB_Fit_Outer
        '
        Me._RB_Fit_Outer.AutoSize = True
        Me._RB_Fit_Outer.Location = New System.Drawing.Point(9, 12)
        Me._RB_Fit_Outer.Name = "_RB_Fit_Outer"
        Me._RB_Fit_Outer.Size = New System.Drawing.Size(47, 16)
        Me._RB_Fit_Outer.TabIndex = 0
        Me._RB_Fit_Outer.TabStop = True
        Me._RB_Fit_Outer.Text = "外接"
        Me._TT.SetToolTip(Me._RB_Fit_Outer, "ボックスに画像が外接する")
        Me._RB_Fit_Outer.UseVisualStyleBackColor = True
        '
        '_GB_MainPos
        '
        Me._GB_MainPos.BackColor = System.Drawing.Color.FromArgb(255, 192, 255)
        Me._GB_MainPos.Controls.Add(Me._RB_Main_RB)
        Me._GB_MainPos.Controls.Add(Me._RB_Main_CB)
        Me._GB_MainPos.Controls.Add(Me._RB_Main_LB)
        Me._GB_MainPos.Controls.Add(Me._RB_Main_RM)
        Me._GB_MainPos.Controls.Add(Me._RB_Main_CM)
        Me._GB_MainPos.Controls.Add(Me._RB_Main_LM)
        Me._GB_MainPos.Controls.Add(Me._RB_Main_RT)
        Me._GB_MainPos.Controls.Add(Me._RB_Main_CT)
        Me._GB_MainPos.Controls.Add(Me._RB_Main_LT)
        Me._GB_MainPos.Location = New System.Drawing.Point(87, 151)
        Me._GB_MainPos.Name = "_GB_MainPos"
        Me._GB_MainPos.Size = New System.Drawing.Size(70, 62)
        Me._GB_MainPos.TabIndex = 5
        Me._GB_MainPos.TabStop = False
        Me._GB_MainPos.Text = "メイン"
        Me._TT.SetToolTip(Me._GB_MainPos, "メインダイアログの位置")
        '
        '_RB_Main_RB
        '
        Me._RB_Main_RB.Location = New System.Drawing.Point(47, 45)
        Me._RB_Main_RB.Name = "_RB_Main_RB"
        Me._RB_Main_RB.Size = New System.Drawing.Size(12, 14)
        Me._RB_Main_RB.TabIndex = 8
        '
        '_RB_Main_CB
        '
        Me._RB_Main_CB.Location = New System.Drawing.Point(28, 45)
        Me._RB_Main_CB.Name = "_RB_Main_CB"
        Me._RB_Main_CB.Size = New System.Drawing.Size(12, 14)
        Me._RB_Main_CB.TabIndex = 7
        '
        '_RB_Main_LB
        '
        Me._RB_Main_LB.Location = New System.Drawing.Point(9, 45)
        Me._RB_Main_LB.Name = "_RB_Main_LB"
        Me._RB_Main_LB.Size = New System.Drawing.Size(12, 12)
        Me._RB_Main_LB.TabIndex = 6
        '
        '_RB_Main_RM
        '
        Me._RB_Main_RM.Location = New System.Drawing.Point(47, 29)
        Me._RB_Main_RM.Name = "_RB_Main_RM"
        Me._RB_Main_RM.Size = New System.Drawing.Size(12, 14)
        Me._RB_Main_RM.TabIndex = 5
        '
        '_RB_Main_CM
        '
        Me._RB_Main_CM.Location = New System.Drawing.Point(28, 29)
        Me._RB_Main_CM.Name = "_RB_Main_CM"
        Me._RB_Main_CM.Size = New System.Drawing.Size(12, 14)
        Me._RB_Main_CM.TabIndex = 4
        '
        '_RB_Main_LM
        '
        Me._RB_Main_LM.Location = New System.Drawing.Point(9, 30)
        Me._RB_Main_LM.Name = "_RB_Main_LM"
        Me._RB_Main_LM.Size = New System.Drawing.Size(12, 12)
        Me._RB_Main_LM.TabIndex = 3
        '
        '_RB_Main_RT
        '
        Me._RB_Main_RT.Location = New System.Drawing.Point(47, 15)
        Me._RB_Main_RT.Name = "_RB_Main_RT"
        Me._RB_Main_RT.Size = New System.Drawing.Size(12, 14)
        Me._RB_Main_RT.TabIndex = 2
        Me._RB_Main_RT.TabStop = True
        '
        '_RB_Main_CT
        '
        Me._RB_Main_CT.Location = New System.Drawing.Point(28, 15)
        Me._RB_Main_CT.Name = "_RB_Main_CT"
        Me._RB_Main_CT.Size = New System.Drawing.Size(12, 14)
        Me._RB_Main_CT.TabIndex = 1
        '
        '_RB_Main_LT
        '
        Me._RB_Main_LT.Location = New System.Drawing.Point(9, 15)
        Me._RB_Main_LT.Name = "_RB_Main_LT"
        Me._RB_Main_LT.Size = New System.Drawing.Size(12, 12)
        Me._RB_Main_LT.TabIndex = 0
        '
        '_GB_NextIcon
        '
        Me._GB_NextIcon.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
        Me._GB_NextIcon.Controls.Add(Me._UD_NextIconSize)
        Me._GB_NextIcon.Controls.Add(Me._ChkB_NextIcon)
        Me._GB_NextIcon.Controls.Add(Me._L10)
        Me._GB_NextIcon.Controls.Add(Me._RB_NextIcon_Left)
        Me._GB_NextIcon.Controls.Add(Me._RB_NextIcon_Right)
        Me._GB_NextIcon.ForeColor = System.Drawing.Color.Black
        Me._GB_NextIcon.Location = New System.Drawing.Point(7, 214)
        Me._GB_NextIcon.Name = "_GB_NextIcon"
        Me._GB_NextIcon.Size = New System.Drawing.Size(112, 74)
        Me._GB_NextIcon.TabIndex = 6
        Me._GB_NextIcon.TabStop = False
        Me._GB_NextIcon.Text = "次アイコン"
        '
        '_UD_NextIconSize
        '
        Me._UD_NextIconSize.AddButtonColor = System.Drawing.Color.Gainsboro
        Me._UD_NextIconSize.AllowKeyInput = True
        Me._UD_NextIconSize.AutoIncrement = True
        Me._UD_NextIconSize.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me._UD_NextIconSize.BackColor = System.Drawing.SystemColors.Window
        Me._UD_NextIconSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._UD_NextIconSize.CulletPositionOnEnter = OzUD.OzUD.ENumCulletPosOnEnter.Head
        Me._UD_NextIconSize.DecimalPlaces = 0
        Me._UD_NextIconSize.Enabled = False
        Me._UD_NextIconSize.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me._UD_NextIconSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me._UD_NextIconSize.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._UD_NextIconSize.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me._UD_NextIconSize.InputType = OzUD.OzUD.EnumInputType.Number
        Me._UD_NextIconSize.InsertMode = True
        Me._UD_NextIconSize.IntDate = 0
        Me._UD_NextIconSize.IntTime = 0
        Me._UD_NextIconSize.Location = New System.Drawing.Point(45, 32)
        Me._UD_NextIconSize.Margin = New System.Windows.Forms.Padding(0)
        Me._UD_NextIconSize.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me._UD_NextIconSize.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me._UD_NextIconSize.Name = "_UD_NextIconSize"
        Me._UD_NextIconSize.PaddingZeroLength = 0
        Me._UD_NextIconSize.Preset = New Decimal(New Integer() {0, 0, 0, 0})
        Me._UD_NextIconSize.SelectionColor = System.Drawing.Color.RoyalBlue
        Me._UD_NextIconSize.Size = New System.Drawing.Size(55, 21)
        Me._UD_NextIconSize.SubButtonColor = System.Drawing.Color.Gray
        Me._UD_NextIconSize.TabIndex = 2
        Me._UD_NextIconSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._UD_NextIconSize.ThousandsSeparator = False
        Me._TT.SetToolTip(Me._UD_NextIconSize, "サムネイルのサイズ")
        Me._UD_NextIconSize.Value = New Decimal(New Integer() {96, 0, 0, 0})
        Me._UD_NextIconSize.ValueOnEnter = OzUD.OzUD.ENumValueOnEnter.None
        '
        '_L10
        '
        Me._L10.AutoSize = True
        Me._L10.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
        Me._L10.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L10.ForeColor = System.Drawing.Color.Black
        Me._L10.Location = New System.Drawing.Point(11, 37)
        Me._L10.Name = "_L10"
        Me._L10.Size = New System.Drawing.Size(31, 11)
        Me._L10.TabIndex = 72
        Me._L10.Text = "サイズ"
        Me._L10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_RB_NextIcon_Left
        '
        Me._RB_NextIcon_Left.AutoSize = True
        Me._RB_NextIcon_Left.Enabled = False
        Me._RB_NextIcon_Left.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._RB_NextIcon_Left.Location = New System.Drawing.Point(12, 55)
        Me._RB_NextIcon_Left.Name = "_RB_NextIcon_Left"
        Me._RB_NextIcon_Left.Size = New System.Drawing.Size(45, 15)
        Me._RB_NextIcon_Left.TabIndex = 3
        Me._RB_NextIcon_Left.TabStop = True
        Me._RB_NextIcon_Left.Text = "左下"
        Me._TT.SetToolTip(Me._RB_NextIcon_Left, "サムネイルの位置")
        '
        '_RB_NextIcon_Right
        '
        Me._RB_NextIcon_Right.AutoSize = True
        Me._RB_NextIcon_Right.Enabled = False
        Me._RB_NextIcon_Right.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._RB_NextIcon_Right.Location = New System.Drawing.Point(56, 55)
        Me._RB_NextIcon_Right.Name = "_RB_NextIcon_Right"
        Me._RB_NextIcon_Right.Size = New System.Drawing.Size(45, 15)
        Me._RB_NextIcon_Right.TabIndex = 4
        Me._RB_NextIcon_Right.Text = "右下"
        Me._TT.SetToolTip(Me._RB_NextIcon_Right, "サムネイルの位置")
        '
        '_GB_PicPos
        '
        Me._GB_PicPos.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me._GB_PicPos.Controls.Add(Me._RB_Pic_RB)
        Me._GB_PicPos.Controls.Add(Me._RB_Pic_CB)
        Me._GB_PicPos.Controls.Add(Me._RB_Pic_LB)
        Me._GB_PicPos.Controls.Add(Me._RB_Pic_RM)
        Me._GB_PicPos.Controls.Add(Me._RB_Pic_CM)
        Me._GB_PicPos.Controls.Add(Me._RB_Pic_LM)
        Me._GB_PicPos.Controls.Add(Me._RB_Pic_RT)
        Me._GB_PicPos.Controls.Add(Me._RB_Pic_CT)
        Me._GB_PicPos.Controls.Add(Me._RB_Pic_LT)
        Me._GB_PicPos.Location = New System.Drawing.Point(7, 151)
        Me._GB_PicPos.Name = "_GB_PicPos"
        Me._GB_PicPos.Size = New System.Drawing.Size(70, 62)
        Me._GB_PicPos.TabIndex = 4
        Me._GB_PicPos.TabStop = False
        Me._GB_PicPos.Text = "画像位置"
        Me._TT.SetToolTip(Me._GB_PicPos, "画像の位置")
        '
        '_RB_Pic_RB
        '
        Me._RB_Pic_RB.Location = New System.Drawing.Point(47, 45)
        Me._RB_Pic_RB.Name = "_RB_Pic_RB"
        Me._RB_Pic_RB.Size = New System.Drawing.Size(12, 14)
        Me._RB_Pic_RB.TabIndex = 8
        '
        '_RB_Pic_CB
        '
        Me._RB_Pic_CB.Location = New System.Drawing.Point(28, 45)
        Me._RB_Pic_CB.Name = "_RB_Pic_CB"
        Me._RB_Pic_CB.Size = New System.Drawing.Size(12, 14)
        Me._RB_Pic_CB.TabIndex = 7
        '
        '_RB_Pic_LB
        '
        Me._RB_Pic_LB.Location = New System.Drawing.Point(9, 45)
        Me._RB_Pic_LB.Name = "_RB_Pic_LB"
        Me._RB_Pic_LB.Size = New System.Drawing.Size(12, 12)
        Me._RB_Pic_LB.TabIndex = 6
        '
        '_RB_Pic_RM
        '
        Me._RB_Pic_RM.Location = New System.Drawing.Point(47, 29)
        Me._RB_Pic_RM.Name = "_RB_Pic_RM"
        Me._RB_Pic_RM.Size = New System.Drawing.Size(12, 14)
        Me._RB_Pic_RM.TabIndex = 5
        '
        '_RB_Pic_CM
        '
        Me._RB_Pic_CM.Location = New System.Drawing.Point(28, 29)
        Me._RB_Pic_CM.Name = "_RB_Pic_CM"
        Me._RB_Pic_CM.Size = New System.Drawing.Size(12, 14)
        Me._RB_Pic_CM.TabIndex = 4
        Me._RB_Pic_CM.TabStop = True
        '
        '_RB_Pic_LM
        '
        Me._RB_Pic_LM.Location = New System.Drawing.Point(9, 30)
        Me._RB_Pic_LM.Name = "_RB_Pic_LM"
        Me._RB_Pic_LM.Size = New System.Drawing.Size(12, 12)
        Me._RB_Pic_LM.TabIndex = 3
        '
        '_RB_Pic_RT
        '
        Me._RB_Pic_RT.Location = New System.Drawing.Point(47, 15)
        Me._RB_Pic_RT.Name = "_RB_Pic_RT"
        Me._RB_Pic_RT.Size = New System.Drawing.Size(12, 14)
        Me._RB_Pic_RT.TabIndex = 2
        '
        '_RB_Pic_CT
        '
        Me._RB_Pic_CT.Location = New System.Drawing.Point(28, 15)
        Me._RB_Pic_CT.Name = "_RB_Pic_CT"
        Me._RB_Pic_CT.Size = New System.Drawing.Size(12, 14)
        Me._RB_Pic_CT.TabIndex = 1
        '
        '_RB_Pic_LT
        '
        Me._RB_Pic_LT.Location = New System.Drawing.Point(9, 15)
        Me._RB_Pic_LT.Name = "_RB_Pic_LT"
        Me._RB_Pic_LT.Size = New System.Drawing.Size(12, 12)
        Me._RB_Pic_LT.TabIndex = 0
        '
        '_GB_Size
        '
        Me._GB_Size.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me._GB_Size.Controls.Add(Me._RB_Size_Box)
        Me._GB_Size.Controls.Add(Me._RB_Size_Full)
        Me._GB_Size.Controls.Add(Me._RB_Size_Org)
        Me._GB_Size.Controls.Add(Me._GB_Fit)
        Me._GB_Size.ForeColor = System.Drawing.Color.Black
        Me._GB_Size.Location = New System.Drawing.Point(5, 41)
        Me._GB_Size.Name = "_GB_Size"
        Me._GB_Size.Size = New System.Drawing.Size(160, 69)
        Me._GB_Size.TabIndex = 2
        Me._GB_Size.TabStop = False
        Me._GB_Size.Text = "画像サイズ"
        '
        '_RB_Size_Box
        '
        Me._RB_Size_Box.AutoSize = True
        Me._RB_Size_Box.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._RB_Size_Box.Location = New System.Drawing.Point(64, 14)
        Me._RB_Size_Box.Name = "_RB_Size_Box"
        Me._RB_Size_Box.Size = New System.Drawing.Size(54, 15)
        Me._RB_Size_Box.TabIndex = 1
        Me._RB_Size_Box.Text = "ボックス"
        '
        '_RB_Size_Full
        '
        Me._RB_Size_Full.AutoSize = True
        Me._RB_Size_Full.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._RB_Size_Full.Location = New System.Drawing.Point(118, 14)
        Me._RB_Size_Full.Name = "_RB_Size_Full"
        Me._RB_Size_Full.Size = New System.Drawing.Size(39, 15)
        Me._RB_Size_Full.TabIndex = 2
        Me._RB_Size_Full.Text = "フル"
        '
        '_RB_Size_Org
        '
        Me._RB_Size_Org.AutoSize = True
        Me._RB_Size_Org.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._RB_Size_Org.Location = New System.Drawing.Point(5, 14)
        Me._RB_Size_Org.Name = "_RB_Size_Org"
        Me._RB_Size_Org.Size = New System.Drawing.Size(59, 15)
        Me._RB_Size_Org.TabIndex = 0
        Me._RB_Size_Org.TabStop = True
        Me._RB_Size_Org.Text = "ｵﾘｼﾞﾅﾙ"
        '
        '_GB_ZOrd
        '
        Me._GB_ZOrd.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
        Me._GB_ZOrd.Controls.Add(Me._RB_ZOrd_Top)
        Me._GB_ZOrd.Controls.Add(Me._RB_ZOrd_Norm)
        Me._GB_ZOrd.Controls.Add(Me._RB_ZOrd_Back)
        Me._GB_ZOrd.ForeColor = System.Drawing.Color.Black
        Me._GB_ZOrd.Location = New System.Drawing.Point(7, 113)
        Me._GB_ZOrd.Name = "_GB_ZOrd"
        Me._GB_ZOrd.Size = New System.Drawing.Size(148, 35)
        Me._GB_ZOrd.TabIndex = 3
        Me._GB_ZOrd.TabStop = False
        Me._GB_ZOrd.Text = "画像Zオーダー"
        '
        '_RB_ZOrd_Top
        '
        Me._RB_ZOrd_Top.AutoSize = True
        Me._RB_ZOrd_Top.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._RB_ZOrd_Top.Location = New System.Drawing.Point(88, 13)
        Me._RB_ZOrd_Top.Name = "_RB_ZOrd_Top"
        Me._RB_ZOrd_Top.Size = New System.Drawing.Size(45, 15)
        Me._RB_ZOrd_Top.TabIndex = 4
        Me._RB_ZOrd_Top.Text = "最前"
        '
        '_RB_ZOrd_Norm
        '
        Me._RB_ZOrd_Norm.AutoSize = True
        Me._RB_ZOrd_Norm.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._RB_ZOrd_Norm.Location = New System.Drawing.Point(47, 13)
        Me._RB_ZOrd_Norm.Name = "_RB_ZOrd_Norm"
        Me._RB_ZOrd_Norm.Size = New System.Drawing.Size(45, 15)
        Me._RB_ZOrd_Norm.TabIndex = 1
        Me._RB_ZOrd_Norm.TabStop = True
        Me._RB_ZOrd_Norm.Text = "通常"
        '
        '_RB_ZOrd_Back
        '
        Me._RB_ZOrd_Back.AutoSize = True
        Me._RB_ZOrd_Back.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._RB_ZOrd_Back.Location = New System.Drawing.Point(4, 13)
        Me._RB_ZOrd_Back.Name = "_RB_ZOrd_Back"
        Me._RB_ZOrd_Back.Size = New System.Drawing.Size(45, 15)
        Me._RB_ZOrd_Back.TabIndex = 0
        Me._RB_ZOrd_Back.Text = "最奥"
        '
        '_L01
        '
        Me._L01.AutoSize = True
        Me._L01.BackColor = System.Drawing.SystemColors.ControlLight
        Me._L01.ForeColor = System.Drawing.Color.Black
        Me._L01.Location = New System.Drawing.Point(203, 13)
        Me._L01.Name = "_L01"
        Me._L01.Size = New System.Drawing.Size(33, 12)
        Me._L01.TabIndex = 61
        Me._L01.Text = "ﾀｲﾏｰ"
        '
        '_L02
        '
        Me._L02.AutoSize = True
        Me._L02.BackColor = System.Drawing.SystemColors.ControlLight
        Me._L02.ForeColor = System.Drawing.Color.Black
        Me._L02.Location = New System.Drawing.Point(307, 14)
        Me._L02.Name = "_L02"
        Me._L02.Size = New System.Drawing.Size(17, 12)
        Me._L02.TabIndex = 62
        Me._L02.Text = "秒"
        '
        '_L06
        '
        Me._L06.AutoSize = True
        Me._L06.BackColor = System.Drawing.SystemColors.ControlLight
        Me._L06.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L06.ForeColor = System.Drawing.Color.Black
        Me._L06.Location = New System.Drawing.Point(186, 38)
        Me._L06.Name = "_L06"
        Me._L06.Size = New System.Drawing.Size(47, 11)
        Me._L06.TabIndex = 58
        Me._L06.Text = "ボックス幅"
        '
        '_L07
        '
        Me._L07.AutoSize = True
        Me._L07.BackColor = System.Drawing.SystemColors.ControlLight
        Me._L07.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L07.ForeColor = System.Drawing.Color.Black
        Me._L07.Location = New System.Drawing.Point(189, 62)
        Me._L07.Name = "_L07"
        Me._L07.Size = New System.Drawing.Size(47, 11)
        Me._L07.TabIndex = 59
        Me._L07.Text = "ボックス高"
        '
        '_L08
        '
        Me._L08.AutoSize = True
        Me._L08.BackColor = System.Drawing.SystemColors.ControlLight
        Me._L08.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L08.ForeColor = System.Drawing.Color.Black
        Me._L08.Location = New System.Drawing.Point(173, 85)
        Me._L08.Name = "_L08"
        Me._L08.Size = New System.Drawing.Size(62, 11)
        Me._L08.TabIndex = 60
        Me._L08.Text = "メイン透明度"
        '
        '_L09
        '
        Me._L09.AutoSize = True
        Me._L09.BackColor = System.Drawing.SystemColors.ControlLight
        Me._L09.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L09.ForeColor = System.Drawing.Color.Black
        Me._L09.Location = New System.Drawing.Point(175, 110)
        Me._L09.Name = "_L09"
        Me._L09.Size = New System.Drawing.Size(60, 11)
        Me._L09.TabIndex = 69
        Me._L09.Text = "画像透明度"
        '
        '_L12
        '
        Me._L12.AutoSize = True
        Me._L12.BackColor = System.Drawing.SystemColors.ControlLight
        Me._L12.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L12.ForeColor = System.Drawing.Color.Blue
        Me._L12.Location = New System.Drawing.Point(189, 153)
        Me._L12.Name = "_L12"
        Me._L12.Size = New System.Drawing.Size(49, 11)
        Me._L12.TabIndex = 71
        Me._L12.Text = "除外文字"
        '
        '_L13
        '
        Me._L13.AutoSize = True
        Me._L13.BackColor = System.Drawing.SystemColors.ControlLight
        Me._L13.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L13.ForeColor = System.Drawing.Color.Black
        Me._L13.Location = New System.Drawing.Point(186, 177)
        Me._L13.Name = "_L13"
        Me._L13.Size = New System.Drawing.Size(51, 11)
        Me._L13.TabIndex = 73
        Me._L13.Text = "表示モニタ"
        '
        '_TB_Pass
        '
        Me._TB_Pass.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._TB_Pass.Location = New System.Drawing.Point(236, 146)
        Me._TB_Pass.Name = "_TB_Pass"
        Me._TB_Pass.Size = New System.Drawing.Size(72, 23)
        Me._TB_Pass.TabIndex = 21
        Me._TT.SetToolTip(Me._TB_Pass, "ファイル名にこの文字を含むファイルは除外する")
        '
        '_UD_BoxH
        '
        Me._UD_BoxH.AddButtonColor = System.Drawing.Color.Gainsboro
        Me._UD_BoxH.AllowKeyInput = True
        Me._UD_BoxH.AutoIncrement = True
        Me._UD_BoxH.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me._UD_BoxH.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me._UD_BoxH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._UD_BoxH.CulletPositionOnEnter = OzUD.OzUD.ENumCulletPosOnEnter.Head
        Me._UD_BoxH.DecimalPlaces = 0
        Me._UD_BoxH.Enabled = False
        Me._UD_BoxH.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._UD_BoxH.ForeColor = System.Drawing.SystemColors.WindowText
        Me._UD_BoxH.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._UD_BoxH.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me._UD_BoxH.InputType = OzUD.OzUD.EnumInputType.Number
        Me._UD_BoxH.InsertMode = True
        Me._UD_BoxH.IntDate = 0
        Me._UD_BoxH.IntTime = 0
        Me._UD_BoxH.Location = New System.Drawing.Point(236, 54)
        Me._UD_BoxH.Margin = New System.Windows.Forms.Padding(0)
        Me._UD_BoxH.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me._UD_BoxH.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me._UD_BoxH.Name = "_UD_BoxH"
        Me._UD_BoxH.PaddingZeroLength = 0
        Me._UD_BoxH.Preset = New Decimal(New Integer() {0, 0, 0, 0})
        Me._UD_BoxH.SelectionColor = System.Drawing.Color.RoyalBlue
        Me._UD_BoxH.Size = New System.Drawing.Size(68, 24)
        Me._UD_BoxH.SubButtonColor = System.Drawing.Color.Gray
        Me._UD_BoxH.TabIndex = 12
        Me._UD_BoxH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._UD_BoxH.ThousandsSeparator = False
        Me._TT.SetToolTip(Me._UD_BoxH, "ボックスの高さ")
        Me._UD_BoxH.Value = New Decimal(New Integer() {600, 0, 0, 0})
        Me._UD_BoxH.ValueOnEnter = OzUD.OzUD.ENumValueOnEnter.None
        '
        '_UD_BoxW
        '
        Me._UD_BoxW.AddButtonColor = System.Drawing.Color.Gainsboro
        Me._UD_BoxW.AllowKeyInput = True
        Me._UD_BoxW.AutoIncrement = True
        Me._UD_BoxW.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me._UD_BoxW.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me._UD_BoxW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._UD_BoxW.CulletPositionOnEnter = OzUD.OzUD.ENumCulletPosOnEnter.Head
        Me._UD_BoxW.DecimalPlaces = 0
        Me._UD_BoxW.Enabled = False
        Me._UD_BoxW.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._UD_BoxW.ForeColor = System.Drawing.SystemColors.WindowText
        Me._UD_BoxW.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._UD_BoxW.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me._UD_BoxW.InputType = OzUD.OzUD.EnumInputType.Number
        Me._UD_BoxW.InsertMode = True
        Me._UD_BoxW.IntDate = 0
        Me._UD_BoxW.IntTime = 0
        Me._UD_BoxW.Location = New System.Drawing.Point(236, 30)
        Me._UD_BoxW.Margin = New System.Windows.Forms.Padding(0)
        Me._UD_BoxW.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me._UD_BoxW.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me._UD_BoxW.Name = "_UD_BoxW"
        Me._UD_BoxW.PaddingZeroLength = 0
        Me._UD_BoxW.Preset = New Decimal(New Integer() {0, 0, 0, 0})
        Me._UD_BoxW.SelectionColor = System.Drawing.Color.RoyalBlue
        Me._UD_BoxW.Size = New System.Drawing.Size(68, 24)
        Me._UD_BoxW.SubButtonColor = System.Drawing.Color.Gray
        Me._UD_BoxW.TabIndex = 11
        Me._UD_BoxW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._UD_BoxW.ThousandsSeparator = False
        Me._TT.SetToolTip(Me._UD_BoxW, "ボックスの幅")
        Me._UD_BoxW.Value = New Decimal(New Integer() {800, 0, 0, 0})
        Me._UD_BoxW.ValueOnEnter = OzUD.OzUD.ENumValueOnEnter.None
        '
        '_UD_MainOpa
        '
        Me._UD_MainOpa.AddButtonColor = System.Drawing.Color.Gainsboro
        Me._UD_MainOpa.AllowKeyInput = True
        Me._UD_MainOpa.AutoIncrement = True
        Me._UD_MainOpa.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me._UD_MainOpa.BackColor = System.Drawing.Color.FromArgb(255, 192, 255)
        Me._UD_MainOpa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._UD_MainOpa.CulletPositionOnEnter = OzUD.OzUD.ENumCulletPosOnEnter.Head
        Me._UD_MainOpa.DecimalPlaces = 0
        Me._UD_MainOpa.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._UD_MainOpa.ForeColor = System.Drawing.SystemColors.WindowText
        Me._UD_MainOpa.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._UD_MainOpa.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me._UD_MainOpa.InputType = OzUD.OzUD.EnumInputType.Number
        Me._UD_MainOpa.InsertMode = True
        Me._UD_MainOpa.IntDate = 0
        Me._UD_MainOpa.IntTime = 0
        Me._UD_MainOpa.Location = New System.Drawing.Point(236, 78)
        Me._UD_MainOpa.Margin = New System.Windows.Forms.Padding(0)
        Me._UD_MainOpa.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me._UD_MainOpa.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me._UD_MainOpa.Name = "_UD_MainOpa"
        Me._UD_MainOpa.PaddingZeroLength = 0
        Me._UD_MainOpa.Preset = New Decimal(New Integer() {0, 0, 0, 0})
        Me._UD_MainOpa.SelectionColor = System.Drawing.Color.RoyalBlue
        Me._UD_MainOpa.Size = New System.Drawing.Size(68, 24)
        Me._UD_MainOpa.SubButtonColor = System.Drawing.Color.Gray
        Me._UD_MainOpa.TabIndex = 13
        Me._UD_MainOpa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._UD_MainOpa.ThousandsSeparator = False
        Me._TT.SetToolTip(Me._UD_MainOpa, "メインダイアログの透明度､100が不透明")
        Me._UD_MainOpa.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me._UD_MainOpa.ValueOnEnter = OzUD.OzUD.ENumValueOnEnter.None
        '
        '_UD_PicOpa
        '
        Me._UD_PicOpa.AddButtonColor = System.Drawing.Color.Gainsboro
        Me._UD_PicOpa.AllowKeyInput = True
        Me._UD_PicOpa.AutoIncrement = True
        Me._UD_PicOpa.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me._UD_PicOpa.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me._UD_PicOpa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._UD_PicOpa.CulletPositionOnEnter = OzUD.OzUD.ENumCulletPosOnEnter.Head
        Me._UD_PicOpa.DecimalPlaces = 0
        Me._UD_PicOpa.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._UD_PicOpa.ForeColor = System.Drawing.SystemColors.WindowText
        Me._UD_PicOpa.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._UD_PicOpa.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me._UD_PicOpa.InputType = OzUD.OzUD.EnumInputType.Number
        Me._UD_PicOpa.InsertMode = True
        Me._UD_PicOpa.IntDate = 0
        Me._UD_PicOpa.IntTime = 0
        Me._UD_PicOpa.Location = New System.Drawing.Point(236, 102)
        Me._UD_PicOpa.Margin = New System.Windows.Forms.Padding(0)
        Me._UD_PicOpa.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me._UD_PicOpa.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me._UD_PicOpa.Name = "_UD_PicOpa"
        Me._UD_PicOpa.PaddingZeroLength = 0
        Me._UD_PicOpa.Preset = New Decimal(New Integer() {0, 0, 0, 0})
        Me._UD_PicOpa.SelectionColor = System.Drawing.Color.RoyalBlue
        Me._UD_PicOpa.Size = New System.Drawing.Size(68, 24)
        Me._UD_PicOpa.SubButtonColor = System.Drawing.Color.Gray
        Me._UD_PicOpa.TabIndex = 14
        Me._UD_PicOpa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._UD_PicOpa.ThousandsSeparator = False
        Me._TT.SetToolTip(Me._UD_PicOpa, "画像の透明度､100が不透明")
        Me._UD_PicOpa.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me._UD_PicOpa.ValueOnEnter = OzUD.OzUD.ENumValueOnEnter.None
        '
        '_UD_Time
        '
        Me._UD_Time.AddButtonColor = System.Drawing.Color.Gainsboro
        Me._UD_Time.AllowKeyInput = True
        Me._UD_Time.AutoIncrement = True
        Me._UD_Time.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me._UD_Time.BackColor = System.Drawing.Color.FromArgb(255, 192, 192)
        Me._UD_Time.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._UD_Time.CulletPositionOnEnter = OzUD.OzUD.ENumCulletPosOnEnter.Head
        Me._UD_Time.DecimalPlaces = 0
        Me._UD_Time.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._UD_Time.ForeColor = System.Drawing.SystemColors.WindowText
        Me._UD_Time.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._UD_Time.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me._UD_Time.InputType = OzUD.OzUD.EnumInputType.Number
        Me._UD_Time.InsertMode = True
        Me._UD_Time.IntDate = 0
        Me._UD_Time.IntTime = 0
        Me._UD_Time.Location = New System.Drawing.Point(236, 6)
        Me._UD_Time.Margin = New System.Windows.Forms.Padding(0)
        Me._UD_Time.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me._UD_Time.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me._UD_Time.Name = "_UD_Time"
        Me._UD_Time.PaddingZeroLength = 0
        Me._UD_Time.Preset = New Decimal(New Integer() {0, 0, 0, 0})
        Me._UD_Time.SelectionColor = System.Drawing.Color.RoyalBlue
        Me._UD_Time.Size = New System.Drawing.Size(68, 24)
        Me._UD_Time.SubButtonColor = System.Drawing.Color.Gray
        Me._UD_Time.TabIndex = 10
        Me._UD_Time.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._UD_Time.ThousandsSeparator = False
        Me._TT.SetToolTip(Me._UD_Time, "自動送りタイマー")
        Me._UD_Time.Value = New Decimal(New Integer() {5, 0, 0, 0})
        Me._UD_Time.ValueOnEnter = OzUD.OzUD.ENumValueOnEnter.None
        '
        '_ChkB_OpnDblClk
        '
        Me._ChkB_OpnDblClk.AutoSize = True
        Me._ChkB_OpnDblClk.BackColor = System.Drawing.SystemColors.ControlLight
        Me._ChkB_OpnDblClk.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ChkB_OpnDblClk.ForeColor = System.Drawing.Color.Blue
        Me._ChkB_OpnDblClk.Location = New System.Drawing.Point(142, 281)
        Me._ChkB_OpnDblClk.Name = "_ChkB_OpnDblClk"
        Me._ChkB_OpnDblClk.Size = New System.Drawing.Size(110, 16)
        Me._ChkB_OpnDblClk.TabIndex = 27
        Me._ChkB_OpnDblClk.Text = "ダブルクリックで開く"
        Me._ChkB_OpnDblClk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ChkB_OpnDblClk.UseVisualStyleBackColor = False
        '
        '_B_AddL
        '
        Me._B_AddL.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._B_AddL.ForeColor = System.Drawing.Color.Red
        Me._B_AddL.Location = New System.Drawing.Point(472, 230)
        Me._B_AddL.Name = "_B_AddL"
        Me._B_AddL.Size = New System.Drawing.Size(38, 26)
        Me._B_AddL.TabIndex = 76
        Me._B_AddL.Text = "->"
        Me._B_AddL.UseVisualStyleBackColor = True
        '
        '_B_DelL
        '
        Me._B_DelL.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._B_DelL.ForeColor = System.Drawing.Color.Black
        Me._B_DelL.Location = New System.Drawing.Point(472, 262)
        Me._B_DelL.Name = "_B_DelL"
        Me._B_DelL.Size = New System.Drawing.Size(38, 26)
        Me._B_DelL.TabIndex = 77
        Me._B_DelL.Text = "<-"
        Me._B_DelL.UseVisualStyleBackColor = True
        '
        '_LB_Dir
        '
        Me._LB_Dir.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._LB_Dir.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LB_Dir.FormattingEnabled = True
        Me._LB_Dir.HorizontalScrollbar = True
        Me._LB_Dir.IntegralHeight = False
        Me._LB_Dir.ItemHeight = 16
        Me._LB_Dir.Location = New System.Drawing.Point(516, 20)
        Me._LB_Dir.Name = "_LB_Dir"
        Me._LB_Dir.ScrollAlwaysVisible = True
        Me._LB_Dir.Size = New System.Drawing.Size(250, 351)
        Me._LB_Dir.TabIndex = 78
        '
        '_TV
        '
        Me._TV.AllowDrop = True
        Me._TV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._TV.CheckBoxes = False
        Me._TV.FullRowSelect = False
        Me._TV.HideSelection = False
        Me._TV.ImageIndex = 0
        Me._TV.ImageKey = ""
        Me._TV.Indent = 19
        Me._TV.ItemHeight = 16
        Me._TV.LabelEdit = False
        Me._TV.LineColor = System.Drawing.Color.Black
        Me._TV.Location = New System.Drawing.Point(326, 146)
        Me._TV.Name = "_TV"
        Me._TV.OzEnableHover = False
        Me._TV.OzEnableThumb = False
        Me._TV.OzEnableZip = False
        Me._TV.OzSelectedDirectory = Nothing
        Me._TV.OzSelectedDrive = "C"
        Me._TV.PathSeparator = "\"
        Me._TV.Scrollable = True
        Me._TV.SelectedImageIndex = 0
        Me._TV.SelectedImageKey = ""
        Me._TV.SelectedNode = Nothing
        Me._TV.ShowLines = True
        Me._TV.ShowNodeToolTips = True
        Me._TV.ShowPlusMinus = True
        Me._TV.ShowRootLines = True
        Me._TV.Size = New System.Drawing.Size(140, 261)
        Me._TV.StateImageList = Nothing
        Me._TV.TabIndex = 79
        Me._TV.TreeViewNodeSorter = Nothing
        '
        '_GB_Mst
        '
        Me._GB_Mst.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me._GB_Mst.Controls.Add(Me._TB_Mst)
        Me._GB_Mst.Controls.Add(Me._B_DelM)
        Me._GB_Mst.Controls.Add(Me._B_AddM)
        Me._GB_Mst.Controls.Add(Me._LB_Master)
        Me._GB_Mst.Location = New System.Drawing.Point(326, 2)
        Me._GB_Mst.Name = "_GB_Mst"
        Me._GB_Mst.Size = New System.Drawing.Size(185, 139)
        Me._GB_Mst.TabIndex = 74
        Me._GB_Mst.TabStop = False
        Me._GB_Mst.Text = "ﾏｽﾀｰﾘｽﾄ"
        '
        '_TB_Mst
        '
        Me._TB_Mst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._TB_Mst.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._TB_Mst.Location = New System.Drawing.Point(8, 76)
        Me._TB_Mst.Name = "_TB_Mst"
        Me._TB_Mst.Size = New System.Drawing.Size(167, 23)
        Me._TB_Mst.TabIndex = 1
        '
        '_B_DelM
        '
        Me._B_DelM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._B_DelM.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._B_DelM.Location = New System.Drawing.Point(120, 105)
        Me._B_DelM.Name = "_B_DelM"
        Me._B_DelM.Size = New System.Drawing.Size(56, 26)
        Me._B_DelM.TabIndex = 4
        Me._B_DelM.Text = "削除"
        Me._B_DelM.UseVisualStyleBackColor = True
        '
        '_B_AddM
        '
        Me._B_AddM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._B_AddM.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._B_AddM.ForeColor = System.Drawing.Color.Red
        Me._B_AddM.Location = New System.Drawing.Point(58, 105)
        Me._B_AddM.Name = "_B_AddM"
        Me._B_AddM.Size = New System.Drawing.Size(56, 26)
        Me._B_AddM.TabIndex = 2
        Me._B_AddM.Text = "追加"
        Me._B_AddM.UseVisualStyleBackColor = True
        '
        '_LB_Master
        '
        Me._LB_Master.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._LB_Master.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LB_Master.FormattingEnabled = True
        Me._LB_Master.IntegralHeight = False
        Me._LB_Master.ItemHeight = 16
        Me._LB_Master.Location = New System.Drawing.Point(7, 13)
        Me._LB_Master.Name = "_LB_Master"
        Me._LB_Master.Size = New System.Drawing.Size(169, 58)
        Me._LB_Master.TabIndex = 0
        '
        '_L_02
        '
        Me._L_02.AutoSize = True
        Me._L_02.Location = New System.Drawing.Point(522, 5)
        Me._L_02.Name = "_L_02"
        Me._L_02.Size = New System.Drawing.Size(64, 12)
        Me._L_02.TabIndex = 75
        Me._L_02.Text = "フォルダ一覧"
        '
        'FormOpt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CancelButton = Me._B_Close
        Me.ClientSize = New System.Drawing.Size(769, 412)
        Me.ControlBox = False
        Me.Controls.Add(Me._B_AddL)
        Me.Controls.Add(Me._B_DelL)
        Me.Controls.Add(Me._LB_Dir)
        Me.Controls.Add(Me._TV)
        Me.Controls.Add(Me._GB_Mst)
        Me.Controls.Add(Me._L_02)
        Me.Controls.Add(Me._ChkB_OpnDblClk)
        Me.Controls.Add(Me._ChkB_Effect)
        Me.Controls.Add(Me._ChkB_MinStart)
        Me.Controls.Add(Me._GB_File)
        Me.Controls.Add(Me._B_Close)
        Me.Controls.Add(Me._CbBx_Disp)
        Me.Controls.Add(Me._TB_Pass)
        Me.Controls.Add(Me._UD_PicOpa)
        Me.Controls.Add(Me._UD_MainOpa)
        Me.Controls.Add(Me._UD_BoxH)
        Me.Controls.Add(Me._UD_BoxW)
        Me.Controls.Add(Me._UD_Time)
        Me.Controls.Add(Me._GB_FeedLoc)
        Me.Controls.Add(Me._GB_PicPos)
        Me.Controls.Add(Me._GB_MainPos)
        Me.Controls.Add(Me._GB_NextIcon)
        Me.Controls.Add(Me._GB_Size)
        Me.Controls.Add(Me._GB_ZOrd)
        Me.Controls.Add(Me._ChkB_RunStart)
        Me.Controls.Add(Me._L01)
        Me.Controls.Add(Me._L06)
        Me.Controls.Add(Me._L07)
        Me.Controls.Add(Me._L08)
        Me.Controls.Add(Me._L09)
        Me.Controls.Add(Me._L12)
        Me.Controls.Add(Me._L13)
        Me.Controls.Add(Me._ChkB_MainTop)
        Me.Controls.Add(Me._ChkB_Cont)
        Me.Controls.Add(Me._L02)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormOpt"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "設定"
        Me.TopMost = True
        Me._GB_FeedLoc.ResumeLayout(False)
        Me._GB_FeedLoc.PerformLayout()
        Me._GB_File.ResumeLayout(False)
        Me._GB_File.PerformLayout()
        Me._GB_Fit.ResumeLayout(False)
        Me._GB_Fit.PerformLayout()
        Me._GB_MainPos.ResumeLayout(False)
        Me._GB_NextIcon.ResumeLayout(False)
        Me._GB_NextIcon.PerformLayout()
        Me._GB_PicPos.ResumeLayout(False)
        Me._GB_Size.ResumeLayout(False)
        Me._GB_Size.PerformLayout()
        Me._GB_ZOrd.ResumeLayout(False)
        Me._GB_ZOrd.PerformLayout()
        Me._GB_Mst.ResumeLayout(False)
        Me._GB_Mst.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents _B_Close As System.Windows.Forms.Button
    Friend WithEvents _CbBx_Disp As System.Windows.Forms.ComboBox
    Friend WithEvents _ChkB_Cont As System.Windows.Forms.CheckBox
    Friend WithEvents _ChkB_Effect As System.Windows.Forms.CheckBox
    Friend WithEvents _ChkB_File As System.Windows.Forms.CheckBox
    Friend WithEvents _ChkB_MainTop As System.Windows.Forms.CheckBox
    Friend WithEvents _ChkB_MinStart As System.Windows.Forms.CheckBox
    Friend WithEvents _ChkB_NextIcon As System.Windows.Forms.CheckBox
    Friend WithEvents _ChkB_RunStart As System.Windows.Forms.CheckBox
    Friend WithEvents _GB_FeedLoc As System.Windows.Forms.GroupBox
    Friend WithEvents _GB_File As System.Windows.Forms.GroupBox
    Friend WithEvents _GB_Fit As System.Windows.Forms.GroupBox
    Friend WithEvents _GB_MainPos As System.Windows.Forms.GroupBox
    Friend WithEvents _GB_NextIcon As System.Windows.Forms.GroupBox
    Friend WithEvents _GB_PicPos As System.Windows.Forms.GroupBox
    Friend WithEvents _GB_Size As System.Windows.Forms.GroupBox
    Friend WithEvents _GB_ZOrd As System.Windows.Forms.GroupBox
    Friend WithEvents _L01 As System.Windows.Forms.Label
    Friend WithEvents _L02 As System.Windows.Forms.Label
    Friend WithEvents _L06 As System.Windows.Forms.Label
    Friend WithEvents _L07 As System.Windows.Forms.Label
    Friend WithEvents _L08 As System.Windows.Forms.Label
    Friend WithEvents _L09 As System.Windows.Forms.Label
    Friend WithEvents _L10 As System.Windows.Forms.Label
    Friend WithEvents _L12 As System.Windows.Forms.Label
    Friend WithEvents _L13 As System.Windows.Forms.Label
    Friend WithEvents _RB_Feed_Next As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Feed_Prv As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_File_LD As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_File_LU As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Fit_Inner As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Fit_Outer As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Main_CB As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Main_CM As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Main_CT As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Main_LB As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Main_LM As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Main_LT As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Main_RB As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Main_RM As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Main_RT As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_NextIcon_Left As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_NextIcon_Right As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Pic_CB As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Pic_CM As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Pic_CT As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Pic_LB As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Pic_LM As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Pic_LT As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Pic_RB As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Pic_RM As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Pic_RT As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Size_Box As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Size_Full As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_Size_Org As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_ZOrd_Back As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_ZOrd_Norm As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_ZOrd_Top As System.Windows.Forms.RadioButton
    Friend WithEvents _TB_Pass As System.Windows.Forms.TextBox
    Friend WithEvents _TT As System.Windows.Forms.ToolTip
    Friend WithEvents _UD_BoxH As OzUD.OzUD
    Friend WithEvents _UD_BoxW As OzUD.OzUD
    Friend WithEvents _UD_MainOpa As OzUD.OzUD
    Friend WithEvents _UD_NextIconSize As OzUD.OzUD
    Friend WithEvents _UD_PicOpa As OzUD.OzUD
    Friend WithEvents _ChkB_OpnDblClk As System.Windows.Forms.CheckBox
    Friend WithEvents _B_AddL As System.Windows.Forms.Button
    Friend WithEvents _B_DelL As System.Windows.Forms.Button
    Friend WithEvents _LB_Dir As System.Windows.Forms.ListBox
    Friend WithEvents _TV As OzDirTV.OzDirTreeView
    Friend WithEvents _GB_Mst As System.Windows.Forms.GroupBox
    Friend WithEvents _TB_Mst As System.Windows.Forms.TextBox
    Friend WithEvents _B_DelM As System.Windows.Forms.Button
    Friend WithEvents _B_AddM As System.Windows.Forms.Button
    Friend WithEvents _LB_Master As System.Windows.Forms.ListBox
    Friend WithEvents _L_02 As System.Windows.Forms.Label
    Friend WithEvents _UD_Time As OzUD.OzUD
End Class
