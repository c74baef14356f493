Option Explicit On

Partial Class FormPic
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

	Private components As System.ComponentModel.IContainer

	Friend WithEvents _L_Name_Low As System.Windows.Forms.Label
	Friend WithEvents _L_Name_Up As System.Windows.Forms.Label
	Public WithEvents _PB As EldeNor.OzPB
	Public WithEvents _PB2 As EldeNor.OzPB

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPic))
        Me._L_Name_Low = New System.Windows.Forms.Label
        Me._L_Name_Up = New System.Windows.Forms.Label
        Me._PB = New EldeNor.OzPB
        Me._PB2 = New EldeNor.OzPB
        CType(Me._PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._PB2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_L_Name_Low
        '
        Me._L_Name_Low.AutoSize = True
        Me._L_Name_Low.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me._L_Name_Low.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L_Name_Low.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._L_Name_Low.Location = New System.Drawing.Point(0, 109)
        Me._L_Name_Low.Name = "_L_Name_Low"
        Me._L_Name_Low.Size = New System.Drawing.Size(0, 12)
        Me._L_Name_Low.TabIndex = 4
        Me._L_Name_Low.Visible = False
        '
        '_L_Name_Up
        '
        Me._L_Name_Up.AutoSize = True
        Me._L_Name_Up.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me._L_Name_Up.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L_Name_Up.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._L_Name_Up.Location = New System.Drawing.Point(0, 0)
        Me._L_Name_Up.Name = "_L_Name_Up"
        Me._L_Name_Up.Size = New System.Drawing.Size(0, 12)
        Me._L_Name_Up.TabIndex = 3
        Me._L_Name_Up.Visible = False
        '
        '_PB
        '
        Me._PB.AllowDrop = True
        Me._PB.BackColor = System.Drawing.Color.Black
        Me._PB.Cursor = System.Windows.Forms.Cursors.Arrow
        Me._PB.Dock = System.Windows.Forms.DockStyle.Fill
        Me._PB.Location = New System.Drawing.Point(0, 0)
        Me._PB.Name = "_PB"
        Me._PB.OzAlignBottom = False
        Me._PB.OzAlignHightCenter = True
        Me._PB.OzAlignLeft = False
        Me._PB.OzAlignRight = False
        Me._PB.OzAlignTop = False
        Me._PB.OzAlignWidthCenter = True
        Me._PB.OzAllowClear = False
        Me._PB.OzAllowCopyClipBoard = False
        Me._PB.OzAllowKeyMove = False
        Me._PB.OzAllowMenu = False
        Me._PB.OzAllowOuterDrag = False
        Me._PB.OzAllowPaste = False
        Me._PB.OzAllowReset = False
        Me._PB.OzAllowSelect = False
        Me._PB.OzAllowWheel = False
        Me._PB.OzAllowZip = True
        Me._PB.OzAlpha = 1.0!
        Me._PB.OzAspectRatio = 0.0!
        Me._PB.OzCommentColor = System.Drawing.Color.Black
        Me._PB.OzCommentFont = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me._PB.OzCommentText = ""
        Me._PB.OzCurrentScale = 1.0!
        Me._PB.OzDisplayRectangle = New System.Drawing.Rectangle(0, 0, 100, 50)
        Me._PB.OzDotLine = True
        Me._PB.OzDragOuter = False
        Me._PB.OzEnableComment = False
        Me._PB.OzEnableTooltip = False
        Me._PB.OzFlipHorizontal = False
        Me._PB.OzFlipVertical = False
        Me._PB.OzGripHandleColor = System.Drawing.Color.Red
        Me._PB.OzImageFile = ""
        Me._PB.OzInnerFit = False
        Me._PB.OzMaximumHeight = 0
        Me._PB.OzMaximumWidth = 0
        Me._PB.OzMinimumHeight = 0
        Me._PB.OzMinimumWidth = 0
        Me._PB.OzNormalDrop = True
        Me._PB.OzOuterFit = True
        Me._PB.OzRotateLeft = False
        Me._PB.OzRotateRight = False
        Me._PB.OzSelectedRectangle = New System.Drawing.Rectangle(0, 0, 0, 0)
        Me._PB.OzSelectedRectangleColor = System.Drawing.Color.Yellow
        Me._PB.OzSelectedRectangleWidth = 1
        Me._PB.OzSrcBitmap = CType(Nothing, System.Drawing.Bitmap)
        Me._PB.Size = New System.Drawing.Size(129, 122)
        Me._PB.TabIndex = 1
        Me._PB.TabStop = False
        '
        '_PB2
        '
        Me._PB2.AllowDrop = True
        Me._PB2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._PB2.BackColor = System.Drawing.Color.Transparent
        Me._PB2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._PB2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me._PB2.Location = New System.Drawing.Point(28, 9)
        Me._PB2.Margin = New System.Windows.Forms.Padding(0)
        Me._PB2.Name = "_PB2"
        Me._PB2.OzAlignBottom = False
        Me._PB2.OzAlignHightCenter = True
        Me._PB2.OzAlignLeft = False
        Me._PB2.OzAlignRight = False
        Me._PB2.OzAlignTop = False
        Me._PB2.OzAlignWidthCenter = True
        Me._PB2.OzAllowClear = False
        Me._PB2.OzAllowCopyClipBoard = False
        Me._PB2.OzAllowKeyMove = False
        Me._PB2.OzAllowMenu = False
        Me._PB2.OzAllowOuterDrag = False
        Me._PB2.OzAllowPaste = False
        Me._PB2.OzAllowReset = False
        Me._PB2.OzAllowSelect = False
        Me._PB2.OzAllowWheel = False
        Me._PB2.OzAllowZip = True
        Me._PB2.OzAlpha = 1.0!
        Me._PB2.OzAspectRatio = 0.0!
        Me._PB2.OzCommentColor = System.Drawing.Color.Black
        Me._PB2.OzCommentFont = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me._PB2.OzCommentText = ""
        Me._PB2.OzCurrentScale = 1.0!
        Me._PB2.OzDisplayRectangle = New System.Drawing.Rectangle(0, 0, 100, 50)
        Me._PB2.OzDotLine = True
        Me._PB2.OzDragOuter = False
        Me._PB2.OzEnableComment = False
        Me._PB2.OzEnableTooltip = False
        Me._PB2.OzFlipHorizontal = False
        Me._PB2.OzFlipVertical = False
        Me._PB2.OzGripHandleColor = System.Drawing.Color.Red
        Me._PB2.OzImageFile = ""
        Me._PB2.OzInnerFit = True
        Me._PB2.OzMaximumHeight = 0
        Me._PB2.OzMaximumWidth = 0
        Me._PB2.OzMinimumHeight = 0
        Me._PB2.OzMinimumWidth = 0
        Me._PB2.OzNormalDrop = True
        Me._PB2.OzOuterFit = False
        Me._PB2.OzRotateLeft = False
        Me._PB2.OzRotateRight = False
        Me._PB2.OzSelectedRectangle = New System.Drawing.Rectangle(0, 0, 0, 0)
        Me._PB2.OzSelectedRectangleColor = System.Drawing.Color.Yellow
        Me._PB2.OzSelectedRectangleWidth = 1
        Me._PB2.OzSrcBitmap = CType(Nothing, System.Drawing.Bitmap)
        Me._PB2.Size = New System.Drawing.Size(57, 60)
        Me._PB2.TabIndex = 2
        Me._PB2.TabStop = False
        Me._PB2.Visible = False
        '
        'FormPic
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(129, 122)
        Me.ControlBox = False
        Me.Controls.Add(Me._L_Name_Low)
        Me.Controls.Add(Me._L_Name_Up)
        Me.Controls.Add(Me._PB2)
        Me.Controls.Add(Me._PB)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormPic"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        CType(Me._PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._PB2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
