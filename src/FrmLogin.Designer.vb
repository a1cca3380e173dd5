<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogin
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLogin))
        Me.lblVer = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.chkSavePwd = New System.Windows.Forms.CheckBox
        Me.lblPwdHelp = New System.Windows.Forms.Label
        Me.txtPassword = New mjCtlTextBox.mjTextBox
        Me.txtUserID = New mjCtlTextBox.mjTextBox
        Me.lblDemo = New System.Windows.Forms.Label
        Me.Web1 = New System.Windows.Forms.WebBrowser
        Me.lblWait = New System.Windows.Forms.Label
        Me.pnlInput = New System.Windows.Forms.Panel
        Me.btnReCert = New System.Windows.Forms.Button
        Me.chkOffLineCert = New System.Windows.Forms.CheckBox
        Me.lblOffDate = New System.Windows.Forms.Label
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.btnOffLinePermi = New System.Windows.Forms.Button
        Me.pnlInput.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblVer
        '
        Me.lblVer.BackColor = System.Drawing.Color.Transparent
        Me.lblVer.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblVer.ForeColor = System.Drawing.Color.White
        Me.lblVer.Location = New System.Drawing.Point(189, 69)
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(146, 16)
        Me.lblVer.TabIndex = 7
        Me.lblVer.Text = "Ver x.xx.xxx"
        Me.lblVer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.BackgroundImage = CType(resources.GetObject("btnOK.BackgroundImage"), System.Drawing.Image)
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnOK.Location = New System.Drawing.Point(129, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(62, 37)
        Me.btnOK.TabIndex = 5
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(412, 39)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(59, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "취소"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chkSavePwd
        '
        Me.chkSavePwd.AutoSize = True
        Me.chkSavePwd.Location = New System.Drawing.Point(129, 46)
        Me.chkSavePwd.Name = "chkSavePwd"
        Me.chkSavePwd.Size = New System.Drawing.Size(72, 16)
        Me.chkSavePwd.TabIndex = 4
        Me.chkSavePwd.TabStop = False
        Me.chkSavePwd.Text = "암호저장"
        Me.chkSavePwd.UseVisualStyleBackColor = True
        '
        'lblPwdHelp
        '
        Me.lblPwdHelp.AutoSize = True
        Me.lblPwdHelp.BackColor = System.Drawing.SystemColors.Window
        Me.lblPwdHelp.Location = New System.Drawing.Point(10, 45)
        Me.lblPwdHelp.Name = "lblPwdHelp"
        Me.lblPwdHelp.Size = New System.Drawing.Size(85, 12)
        Me.lblPwdHelp.TabIndex = 8
        Me.lblPwdHelp.Text = "엔터를 치세요."
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtPassword.Location = New System.Drawing.Point(6, 41)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(111, 21)
        Me.txtPassword.TabIndex = 3
        '
        'txtUserID
        '
        Me.txtUserID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUserID.Location = New System.Drawing.Point(5, 9)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(112, 21)
        Me.txtUserID.TabIndex = 1
        Me.txtUserID.Text = "ADMIN"
        '
        'lblDemo
        '
        Me.lblDemo.AutoSize = True
        Me.lblDemo.BackColor = System.Drawing.Color.Transparent
        Me.lblDemo.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblDemo.ForeColor = System.Drawing.Color.Red
        Me.lblDemo.Location = New System.Drawing.Point(8, 181)
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Size = New System.Drawing.Size(194, 12)
        Me.lblDemo.TabIndex = 10
        Me.lblDemo.Text = "데모버전 사용기한: 0000-00-00"
        Me.lblDemo.Visible = False
        '
        'Web1
        '
        Me.Web1.AllowWebBrowserDrop = False
        Me.Web1.IsWebBrowserContextMenuEnabled = False
        Me.Web1.Location = New System.Drawing.Point(277, -3)
        Me.Web1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Web1.Name = "Web1"
        Me.Web1.Size = New System.Drawing.Size(72, 24)
        Me.Web1.TabIndex = 11
        Me.Web1.Visible = False
        Me.Web1.WebBrowserShortcutsEnabled = False
        '
        'lblWait
        '
        Me.lblWait.AutoSize = True
        Me.lblWait.BackColor = System.Drawing.Color.Transparent
        Me.lblWait.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblWait.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblWait.Location = New System.Drawing.Point(97, 199)
        Me.lblWait.Name = "lblWait"
        Me.lblWait.Size = New System.Drawing.Size(160, 12)
        Me.lblWait.TabIndex = 69
        Me.lblWait.Text = "잠시만 기다려 주십시요..."
        '
        'pnlInput
        '
        Me.pnlInput.BackColor = System.Drawing.Color.Transparent
        Me.pnlInput.Controls.Add(Me.lblPwdHelp)
        Me.pnlInput.Controls.Add(Me.chkSavePwd)
        Me.pnlInput.Controls.Add(Me.txtPassword)
        Me.pnlInput.Controls.Add(Me.txtUserID)
        Me.pnlInput.Controls.Add(Me.btnOK)
        Me.pnlInput.Location = New System.Drawing.Point(128, 96)
        Me.pnlInput.Name = "pnlInput"
        Me.pnlInput.Size = New System.Drawing.Size(206, 72)
        Me.pnlInput.TabIndex = 13
        Me.pnlInput.Visible = False
        '
        'btnReCert
        '
        Me.btnReCert.Location = New System.Drawing.Point(10, 133)
        Me.btnReCert.Name = "btnReCert"
        Me.btnReCert.Size = New System.Drawing.Size(48, 35)
        Me.btnReCert.TabIndex = 70
        Me.btnReCert.Text = "인증갱신"
        Me.btnReCert.UseVisualStyleBackColor = True
        Me.btnReCert.Visible = False
        '
        'chkOffLineCert
        '
        Me.chkOffLineCert.AutoSize = True
        Me.chkOffLineCert.BackColor = System.Drawing.Color.Transparent
        Me.chkOffLineCert.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkOffLineCert.ForeColor = System.Drawing.Color.Yellow
        Me.chkOffLineCert.Location = New System.Drawing.Point(242, 180)
        Me.chkOffLineCert.Name = "chkOffLineCert"
        Me.chkOffLineCert.Size = New System.Drawing.Size(107, 16)
        Me.chkOffLineCert.TabIndex = 71
        Me.chkOffLineCert.Text = "오프라인 인증"
        Me.chkOffLineCert.UseVisualStyleBackColor = False
        Me.chkOffLineCert.Visible = False
        '
        'lblOffDate
        '
        Me.lblOffDate.AutoSize = True
        Me.lblOffDate.BackColor = System.Drawing.Color.Transparent
        Me.lblOffDate.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblOffDate.ForeColor = System.Drawing.Color.Yellow
        Me.lblOffDate.Location = New System.Drawing.Point(247, 200)
        Me.lblOffDate.Name = "lblOffDate"
        Me.lblOffDate.Size = New System.Drawing.Size(97, 12)
        Me.lblOffDate.TabIndex = 72
        Me.lblOffDate.Text = "기한: 0000-00-00"
        Me.lblOffDate.Visible = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Location = New System.Drawing.Point(8, 8)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(130, 50)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLogo.TabIndex = 73
        Me.picLogo.TabStop = False
        '
        'btnOffLinePermi
        '
        Me.btnOffLinePermi.Image = My.Resources.Resources.수정
        Me.btnOffLinePermi.Location = New System.Drawing.Point(10, 200)
        Me.btnOffLinePermi.Name = "btnOffLinePermi"
        Me.btnOffLinePermi.Size = New System.Drawing.Size(58, 24)
        Me.btnOffLinePermi.TabIndex = 74
        Me.btnOffLinePermi.UseVisualStyleBackColor = True
        Me.btnOffLinePermi.Visible = False
        '
        'FrmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(355, 229)
        Me.Controls.Add(Me.btnOffLinePermi)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lblOffDate)
        Me.Controls.Add(Me.chkOffLineCert)
        Me.Controls.Add(Me.btnReCert)
        Me.Controls.Add(Me.Web1)
        Me.Controls.Add(Me.lblWait)
        Me.Controls.Add(Me.pnlInput)
        Me.Controls.Add(Me.lblDemo)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblVer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "로그인"
        Me.pnlInput.ResumeLayout(False)
        Me.pnlInput.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVer As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtUserID As mjCtlTextBox.mjTextBox
    Friend WithEvents txtPassword As mjCtlTextBox.mjTextBox
    Friend WithEvents chkSavePwd As System.Windows.Forms.CheckBox
    Friend WithEvents lblPwdHelp As System.Windows.Forms.Label
    Friend WithEvents lblDemo As System.Windows.Forms.Label
    Friend WithEvents Web1 As System.Windows.Forms.WebBrowser
    Friend WithEvents lblWait As System.Windows.Forms.Label
    Friend WithEvents pnlInput As System.Windows.Forms.Panel
    Friend WithEvents btnReCert As System.Windows.Forms.Button
    Friend WithEvents chkOffLineCert As System.Windows.Forms.CheckBox
    Friend WithEvents lblOffDate As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btnOffLinePermi As System.Windows.Forms.Button
End Class
