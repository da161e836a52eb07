Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdCheck As System.Windows.Forms.Button
    Friend WithEvents cboDrives As System.Windows.Forms.ComboBox
    Friend WithEvents lblDrive As System.Windows.Forms.Label
    Friend WithEvents grpInformation As System.Windows.Forms.GroupBox
    Friend WithEvents lblVolLabel As System.Windows.Forms.Label
    Friend WithEvents txtVolLabel As System.Windows.Forms.TextBox
    Friend WithEvents grpRegion As System.Windows.Forms.GroupBox
    Friend WithEvents chkRegion1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegion2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegion3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegion4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegion5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegion6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegion7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegion8 As System.Windows.Forms.CheckBox

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.cmdCheck = New System.Windows.Forms.Button()
        Me.cboDrives = New System.Windows.Forms.ComboBox()
        Me.lblDrive = New System.Windows.Forms.Label()
        Me.grpInformation = New System.Windows.Forms.GroupBox()
        Me.grpRegion = New System.Windows.Forms.GroupBox()
        Me.chkRegion1 = New System.Windows.Forms.CheckBox()
        Me.chkRegion2 = New System.Windows.Forms.CheckBox()
        Me.chkRegion3 = New System.Windows.Forms.CheckBox()
        Me.chkRegion4 = New System.Windows.Forms.CheckBox()
        Me.chkRegion5 = New System.Windows.Forms.CheckBox()
        Me.chkRegion6 = New System.Windows.Forms.CheckBox()
        Me.chkRegion7 = New System.Windows.Forms.CheckBox()
        Me.chkRegion8 = New System.Windows.Forms.CheckBox()
        Me.lblVolLabel = New System.Windows.Forms.Label()
        Me.txtVolLabel = New System.Windows.Forms.TextBox()
        Me.grpInformation.SuspendLayout()
        Me.grpRegion.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCheck
        '
        Me.cmdCheck.Location = New System.Drawing.Point(152, 16)
        Me.cmdCheck.Name = "cmdCheck"
        Me.cmdCheck.Size = New System.Drawing.Size(104, 24)
        Me.cmdCheck.TabIndex = 1
        Me.cmdCheck.Text = "チェック開始"
        '
        'cboDrives
        '
        Me.cboDrives.Location = New System.Drawing.Point(72, 16)
        Me.cboDrives.Name = "cboDrives"
        Me.cboDrives.Size = New System.Drawing.Size(48, 20)
        Me.cboDrives.TabIndex = 4
        '
        'lblDrive
        '
        Me.lblDrive.Location = New System.Drawing.Point(24, 16)
        Me.lblDrive.Name = "lblDrive"
        Me.lblDrive.Size = New System.Drawing.Size(48, 19)
        Me.lblDrive.TabIndex = 7
        Me.lblDrive.Text = "ドライブ:"
        Me.lblDrive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpInformation
        '
        Me.grpInformation.Controls.Add(Me.grpRegion)
        Me.grpInformation.Controls.Add(Me.lblVolLabel)
        Me.grpInformation.Controls.Add(Me.txtVolLabel)
        Me.grpInformation.Location = New System.Drawing.Point(24, 48)
        Me.grpInformation.Name = "grpInformation"
        Me.grpInformation.Size = New System.Drawing.Size(240, 176)
        Me.grpInformation.TabIndex = 8
        Me.grpInformation.TabStop = False
        Me.grpInformation.Text = "Disc情報"
        '
        'grpRegion
        '
        Me.grpRegion.Controls.Add(Me.chkRegion1)
        Me.grpRegion.Controls.Add(Me.chkRegion2)
        Me.grpRegion.Controls.Add(Me.chkRegion3)
        Me.grpRegion.Controls.Add(Me.chkRegion4)
        Me.grpRegion.Controls.Add(Me.chkRegion5)
        Me.grpRegion.Controls.Add(Me.chkRegion6)
        Me.grpRegion.Controls.Add(Me.chkRegion7)
        Me.grpRegion.Controls.Add(Me.chkRegion8)
        Me.grpRegion.Location = New System.Drawing.Point(16, 48)
        Me.grpRegion.Name = "grpRegion"
        Me.grpRegion.Size = New System.Drawing.Size(208, 120)
        Me.grpRegion.TabIndex = 8
        Me.grpRegion.TabStop = False
        Me.grpRegion.Text = "リージョンコード"
        '
        'chkRegion1
        '
        Me.chkRegion1.AutoCheck = False
        Me.chkRegion1.Location = New System.Drawing.Point(16, 24)
        Me.chkRegion1.Name = "chkRegion1"
        Me.chkRegion1.Size = New System.Drawing.Size(64, 16)
        Me.chkRegion1.TabIndex = 8
        Me.chkRegion1.Text = "Region1"
        '
        'chkRegion2
        '
        Me.chkRegion2.AutoCheck = False
        Me.chkRegion2.Location = New System.Drawing.Point(16, 48)
        Me.chkRegion2.Name = "chkRegion2"
        Me.chkRegion2.Size = New System.Drawing.Size(64, 16)
        Me.chkRegion2.TabIndex = 7
        Me.chkRegion2.Text = "Region2"
        '
        'chkRegion3
        '
        Me.chkRegion3.AutoCheck = False
        Me.chkRegion3.Location = New System.Drawing.Point(16, 72)
        Me.chkRegion3.Name = "chkRegion3"
        Me.chkRegion3.Size = New System.Drawing.Size(64, 16)
        Me.chkRegion3.TabIndex = 10
        Me.chkRegion3.Text = "Region3"
        '
        'chkRegion4
        '
        Me.chkRegion4.AutoCheck = False
        Me.chkRegion4.Location = New System.Drawing.Point(16, 96)
        Me.chkRegion4.Name = "chkRegion4"
        Me.chkRegion4.Size = New System.Drawing.Size(64, 16)
        Me.chkRegion4.TabIndex = 9
        Me.chkRegion4.Text = "Region4"
        '
        'chkRegion5
        '
        Me.chkRegion5.AutoCheck = False
        Me.chkRegion5.Location = New System.Drawing.Point(128, 24)
        Me.chkRegion5.Name = "chkRegion5"
        Me.chkRegion5.Size = New System.Drawing.Size(64, 16)
        Me.chkRegion5.TabIndex = 4
        Me.chkRegion5.Text = "Region5"
        '
        'chkRegion6
        '
        Me.chkRegion6.AutoCheck = False
        Me.chkRegion6.Location = New System.Drawing.Point(128, 48)
        Me.chkRegion6.Name = "chkRegion6"
        Me.chkRegion6.Size = New System.Drawing.Size(64, 16)
        Me.chkRegion6.TabIndex = 3
        Me.chkRegion6.Text = "Region6"
        '
        'chkRegion7
        '
        Me.chkRegion7.AutoCheck = False
        Me.chkRegion7.Location = New System.Drawing.Point(128, 72)
        Me.chkRegion7.Name = "chkRegion7"
        Me.chkRegion7.Size = New System.Drawing.Size(64, 16)
        Me.chkRegion7.TabIndex = 6
        Me.chkRegion7.Text = "Region7"
        '
        'chkRegion8
        '
        Me.chkRegion8.AutoCheck = False
        Me.chkRegion8.Location = New System.Drawing.Point(128, 96)
        Me.chkRegion8.Name = "chkRegion8"
        Me.chkRegion8.Size = New System.Drawing.Size(64, 16)
        Me.chkRegion8.TabIndex = 5
        Me.chkRegion8.Text = "Region8"
        '
        'lblVolLabel
        '
        Me.lblVolLabel.Location = New System.Drawing.Point(16, 16)
        Me.lblVolLabel.Name = "lblVolLabel"
        Me.lblVolLabel.Size = New System.Drawing.Size(88, 19)
        Me.lblVolLabel.TabIndex = 7
        Me.lblVolLabel.Text = "ボリュームラベル:"
        Me.lblVolLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVolLabel
        '
        Me.txtVolLabel.Location = New System.Drawing.Point(104, 16)
        Me.txtVolLabel.Name = "txtVolLabel"
        Me.txtVolLabel.Size = New System.Drawing.Size(120, 19)
        Me.txtVolLabel.TabIndex = 6
        Me.txtVolLabel.Text = ""
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(280, 230)
        Me.Controls.Add(Me.grpInformation)
        Me.Controls.Add(Me.lblDrive)
        Me.Controls.Add(Me.cboDrives)
        Me.Controls.Add(Me.cmdCheck)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = strAppName
        Me.grpInformation.ResumeLayout(False)
        Me.grpRegion.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
