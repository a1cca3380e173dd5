<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmElvevanControls
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmElvevanControls))
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtModel = New mjCtlTextBox.mjTextBox()
        Me.txtCode = New mjCtlTextBox.mjTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.dgList = New mjCtlDataGridView.mjDataGridView()
        Me.code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.assetname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.modelname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmbFindOP = New System.Windows.Forms.ComboBox()
        Me.cmbFindKey = New System.Windows.Forms.ComboBox()
        Me.txtFind = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnQuery = New System.Windows.Forms.Button()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnDataDel = New System.Windows.Forms.Button()
        Me.btnDataEdit = New System.Windows.Forms.Button()
        Me.btnDataAdd = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtAddr = New mjCtlTextBox.mjTextBox()
        Me.txtZipCode = New mjCtlTextBox.mjTextBox()
        Me.btnZipcode = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtBuyAmount = New mjCtlNumericBox.mjNumericBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnShowFindFld = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.cmb1 = New System.Windows.Forms.ComboBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.pnlTop1 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtpDate
        '
        Me.dtpDate.CustomFormat = "yyyy-MM-dd"
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.Location = New System.Drawing.Point(131, 39)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(100, 21)
        Me.dtpDate.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Image = My.Resources.Resources.점_파랑
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(41, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 12)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "    일자:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtModel
        '
        Me.txtModel.AcceptType = mjCtlTextBox.mjTextBox.enAcceptType.All
        Me.txtModel.Location = New System.Drawing.Point(131, 94)
        Me.txtModel.Name = "txtModel"
        Me.txtModel.Size = New System.Drawing.Size(178, 21)
        Me.txtModel.TabIndex = 18
        '
        'txtCode
        '
        Me.txtCode.AcceptType = mjCtlTextBox.mjTextBox.enAcceptType.All
        Me.txtCode.Location = New System.Drawing.Point(131, 12)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.ReadOnly = True
        Me.txtCode.Size = New System.Drawing.Size(139, 21)
        Me.txtCode.TabIndex = 20
        Me.txtCode.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Image = My.Resources.Resources.점_파랑
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(41, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 12)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "    코드:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Image = My.Resources.Resources.점_파랑
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(42, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 12)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "    품목:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Image = My.Resources.Resources.점_파랑
        Me.Label17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label17.Location = New System.Drawing.Point(42, 97)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 12)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "    메모:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgList
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgList.ColumnHeadersHeight = 24
        Me.dgList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.code, Me.assetname, Me.modelname})
        Me.dgList.EnableHeadersVisualStyles = False
        Me.dgList.Location = New System.Drawing.Point(44, 288)
        Me.dgList.Name = "dgList"
        Me.dgList.RowTemplate.Height = 23
        Me.dgList.Size = New System.Drawing.Size(313, 103)
        Me.dgList.TabIndex = 34
        '
        'code
        '
        Me.code.HeaderText = "코드"
        Me.code.Name = "code"
        Me.code.Width = 50
        '
        'assetname
        '
        Me.assetname.HeaderText = "자산명"
        Me.assetname.Name = "assetname"
        '
        'modelname
        '
        Me.modelname.HeaderText = "모델명"
        Me.modelname.Name = "modelname"
        '
        'cmbFindOP
        '
        Me.cmbFindOP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFindOP.DropDownWidth = 42
        Me.cmbFindOP.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmbFindOP.FormattingEnabled = True
        Me.cmbFindOP.Location = New System.Drawing.Point(178, 262)
        Me.cmbFindOP.Name = "cmbFindOP"
        Me.cmbFindOP.Size = New System.Drawing.Size(42, 20)
        Me.cmbFindOP.TabIndex = 38
        Me.cmbFindOP.TabStop = False
        '
        'cmbFindKey
        '
        Me.cmbFindKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFindKey.FormattingEnabled = True
        Me.cmbFindKey.Location = New System.Drawing.Point(98, 262)
        Me.cmbFindKey.Name = "cmbFindKey"
        Me.cmbFindKey.Size = New System.Drawing.Size(77, 20)
        Me.cmbFindKey.TabIndex = 37
        Me.cmbFindKey.TabStop = False
        '
        'txtFind
        '
        Me.txtFind.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtFind.Location = New System.Drawing.Point(224, 262)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(85, 21)
        Me.txtFind.TabIndex = 36
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(45, 266)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 12)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "검색(&F):"
        '
        'btnQuery
        '
        Me.btnQuery.BackColor = System.Drawing.SystemColors.Control
        Me.btnQuery.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnQuery.Image = My.Resources.Resources.조회
        Me.btnQuery.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnQuery.Location = New System.Drawing.Point(315, 85)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Padding = New System.Windows.Forms.Padding(2)
        Me.btnQuery.Size = New System.Drawing.Size(77, 30)
        Me.btnQuery.TabIndex = 39
        Me.btnQuery.Text = "조회 F5"
        Me.btnQuery.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQuery.UseVisualStyleBackColor = True
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnExcel.BackColor = System.Drawing.SystemColors.Control
        Me.btnExcel.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnExcel.Image = My.Resources.Resources.엑셀
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(481, 85)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Padding = New System.Windows.Forms.Padding(2)
        Me.btnExcel.Size = New System.Drawing.Size(77, 30)
        Me.btnExcel.TabIndex = 43
        Me.btnExcel.Text = "엑셀 F8"
        Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources.닫기
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(481, 39)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Padding = New System.Windows.Forms.Padding(2)
        Me.btnClose.Size = New System.Drawing.Size(77, 30)
        Me.btnClose.TabIndex = 44
        Me.btnClose.Text = "닫기(&C)"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnDataDel
        '
        Me.btnDataDel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnDataDel.BackColor = System.Drawing.SystemColors.Control
        Me.btnDataDel.Image = My.Resources.Resources.삭제
        Me.btnDataDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDataDel.Location = New System.Drawing.Point(482, 2)
        Me.btnDataDel.Name = "btnDataDel"
        Me.btnDataDel.Padding = New System.Windows.Forms.Padding(2)
        Me.btnDataDel.Size = New System.Drawing.Size(77, 30)
        Me.btnDataDel.TabIndex = 42
        Me.btnDataDel.Text = "삭제 F4"
        Me.btnDataDel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDataDel.UseVisualStyleBackColor = True
        '
        'btnDataEdit
        '
        Me.btnDataEdit.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnDataEdit.BackColor = System.Drawing.SystemColors.Control
        Me.btnDataEdit.Image = My.Resources.Resources.수정
        Me.btnDataEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDataEdit.Location = New System.Drawing.Point(398, 2)
        Me.btnDataEdit.Name = "btnDataEdit"
        Me.btnDataEdit.Padding = New System.Windows.Forms.Padding(2)
        Me.btnDataEdit.Size = New System.Drawing.Size(77, 30)
        Me.btnDataEdit.TabIndex = 41
        Me.btnDataEdit.Text = "수정 F3"
        Me.btnDataEdit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDataEdit.UseVisualStyleBackColor = True
        '
        'btnDataAdd
        '
        Me.btnDataAdd.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnDataAdd.BackColor = System.Drawing.SystemColors.Control
        Me.btnDataAdd.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnDataAdd.Image = My.Resources.Resources.추가
        Me.btnDataAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDataAdd.Location = New System.Drawing.Point(315, 2)
        Me.btnDataAdd.Name = "btnDataAdd"
        Me.btnDataAdd.Padding = New System.Windows.Forms.Padding(2)
        Me.btnDataAdd.Size = New System.Drawing.Size(77, 30)
        Me.btnDataAdd.TabIndex = 40
        Me.btnDataAdd.Text = "추가 F2"
        Me.btnDataAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDataAdd.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.Image = My.Resources.Resources.저장
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(315, 38)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(2)
        Me.btnSave.Size = New System.Drawing.Size(77, 30)
        Me.btnSave.TabIndex = 45
        Me.btnSave.Text = "저장(&S)"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtAddr
        '
        Me.txtAddr.AcceptType = mjCtlTextBox.mjTextBox.enAcceptType.All
        Me.txtAddr.Location = New System.Drawing.Point(131, 149)
        Me.txtAddr.Name = "txtAddr"
        Me.txtAddr.Size = New System.Drawing.Size(178, 21)
        Me.txtAddr.TabIndex = 50
        '
        'txtZipCode
        '
        Me.txtZipCode.AcceptType = mjCtlTextBox.mjTextBox.enAcceptType.All
        Me.txtZipCode.Location = New System.Drawing.Point(131, 121)
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtZipCode.Size = New System.Drawing.Size(102, 21)
        Me.txtZipCode.TabEnterKey = False
        Me.txtZipCode.TabIndex = 47
        '
        'btnZipcode
        '
        Me.btnZipcode.BackColor = System.Drawing.SystemColors.Control
        Me.btnZipcode.Image = My.Resources.Resources.조회
        Me.btnZipcode.Location = New System.Drawing.Point(233, 119)
        Me.btnZipcode.Name = "btnZipcode"
        Me.btnZipcode.Size = New System.Drawing.Size(24, 24)
        Me.btnZipcode.TabIndex = 48
        Me.btnZipcode.TabStop = False
        Me.btnZipcode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnZipcode.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Image = My.Resources.Resources.점_파랑
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.Location = New System.Drawing.Point(41, 152)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 12)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "    주소:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Image = My.Resources.Resources.점_파랑
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Location = New System.Drawing.Point(41, 125)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 12)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "    우편번호:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBuyAmount
        '
        Me.txtBuyAmount.Location = New System.Drawing.Point(131, 176)
        Me.txtBuyAmount.Name = "txtBuyAmount"
        Me.txtBuyAmount.Size = New System.Drawing.Size(128, 21)
        Me.txtBuyAmount.TabIndex = 52
        Me.txtBuyAmount.Text = "10,000"
        Me.txtBuyAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Image = My.Resources.Resources.점_파랑
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Location = New System.Drawing.Point(42, 179)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 12)
        Me.Label8.TabIndex = 51
        Me.Label8.Text = "    금액:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnSelect.BackColor = System.Drawing.SystemColors.Control
        Me.btnSelect.Image = CType(resources.GetObject("btnSelect.Image"), System.Drawing.Image)
        Me.btnSelect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSelect.Location = New System.Drawing.Point(398, 39)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Padding = New System.Windows.Forms.Padding(2)
        Me.btnSelect.Size = New System.Drawing.Size(77, 30)
        Me.btnSelect.TabIndex = 53
        Me.btnSelect.Text = "선택(&S)"
        Me.btnSelect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'btnShowFindFld
        '
        Me.btnShowFindFld.Location = New System.Drawing.Point(235, 235)
        Me.btnShowFindFld.Name = "btnShowFindFld"
        Me.btnShowFindFld.Size = New System.Drawing.Size(28, 21)
        Me.btnShowFindFld.TabIndex = 56
        Me.btnShowFindFld.Text = "..."
        Me.btnShowFindFld.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Location = New System.Drawing.Point(26, 238)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 12)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "    검색(&F):"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox1.Location = New System.Drawing.Point(98, 235)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(137, 21)
        Me.TextBox1.TabIndex = 54
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(373, 310)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(186, 38)
        Me.Panel1.TabIndex = 58
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(315, 125)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(77, 30)
        Me.Button1.TabIndex = 59
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrint.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnPrint.Image = My.Resources.Resources.인쇄
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(398, 85)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Padding = New System.Windows.Forms.Padding(2)
        Me.btnPrint.Size = New System.Drawing.Size(77, 30)
        Me.btnPrint.TabIndex = 61
        Me.btnPrint.Text = "인쇄 F7"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'cmb1
        '
        Me.cmb1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb1.FormattingEnabled = True
        Me.cmb1.Location = New System.Drawing.Point(131, 203)
        Me.cmb1.Name = "cmb1"
        Me.cmb1.Size = New System.Drawing.Size(77, 20)
        Me.cmb1.TabIndex = 62
        Me.cmb1.TabStop = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = My.Resources.Resources.닫기
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(482, 125)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Padding = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Size = New System.Drawing.Size(77, 30)
        Me.btnCancel.TabIndex = 63
        Me.btnCancel.Text = "취소(&C)"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Image = My.Resources.Resources.저장
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(399, 125)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Padding = New System.Windows.Forms.Padding(2)
        Me.btnOK.Size = New System.Drawing.Size(77, 30)
        Me.btnOK.TabIndex = 64
        Me.btnOK.Text = "확인(&O)"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'pnlTop1
        '
        Me.pnlTop1.BackColor = System.Drawing.Color.White
        Me.pnlTop1.BackgroundImage = My.Resources.Resources.탭배경
        Me.pnlTop1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTop1.Location = New System.Drawing.Point(373, 266)
        Me.pnlTop1.Name = "pnlTop1"
        Me.pnlTop1.Size = New System.Drawing.Size(186, 38)
        Me.pnlTop1.TabIndex = 57
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(0, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 65
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Location = New System.Drawing.Point(373, 354)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(186, 38)
        Me.Panel2.TabIndex = 66
        '
        'frmElvevanControls
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 519)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.cmb1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlTop1)
        Me.Controls.Add(Me.btnShowFindFld)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.txtBuyAmount)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtAddr)
        Me.Controls.Add(Me.txtZipCode)
        Me.Controls.Add(Me.btnZipcode)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnQuery)
        Me.Controls.Add(Me.btnExcel)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDataDel)
        Me.Controls.Add(Me.btnDataEdit)
        Me.Controls.Add(Me.btnDataAdd)
        Me.Controls.Add(Me.cmbFindOP)
        Me.Controls.Add(Me.cmbFindKey)
        Me.Controls.Add(Me.txtFind)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dgList)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtModel)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.Label7)
        Me.Name = "frmElvevanControls"
        Me.Text = "frmElvevanControls"
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtModel As mjCtlTextBox.mjTextBox
    Friend WithEvents txtCode As mjCtlTextBox.mjTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fbItem As ucFindBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents dgList As mjCtlDataGridView.mjDataGridView
    Friend WithEvents code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents assetname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents modelname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbFindOP As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFindKey As System.Windows.Forms.ComboBox
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnQuery As System.Windows.Forms.Button
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDataDel As System.Windows.Forms.Button
    Friend WithEvents btnDataEdit As System.Windows.Forms.Button
    Friend WithEvents btnDataAdd As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtAddr As mjCtlTextBox.mjTextBox
    Friend WithEvents txtZipCode As mjCtlTextBox.mjTextBox
    Friend WithEvents btnZipcode As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtBuyAmount As mjCtlNumericBox.mjNumericBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnShowFindFld As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents pnlTop1 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents cmb1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
