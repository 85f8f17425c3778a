Partial Class TagPrintForm
    Inherits System.Windows.Forms.Form

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CntHP = New cntHaedPanel.cntHeadPanel()
        Me.lbl処理区分 = New System.Windows.Forms.Label()
        Me.dgvTAG = New System.Windows.Forms.DataGridView()
        Me.MAISUU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HINBAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.S_DATE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COLOR_NM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SIZE_NM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UKINS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UKIN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Complete = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DKINS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DKIN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TEIKA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BUMON = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BUMON_NM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SIIRE_NM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MAKER_NM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TENPO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DENPNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KUBN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SIIRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MAKER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DENP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SEQ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GYO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MGYO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CD2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COLONO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CM1_CD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CM2_CD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CM1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CM2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ITAK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NDATE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KISETU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JAN2_UKIN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SIZENO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TANTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KISETU_NM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BUNRI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SIZE_ALL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEMO1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEMO2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KOSU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CLASS_CD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxRate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboSiire_To = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboLayout = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt品番 = New NnsTextBox.NnsTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblSiireNM_To = New System.Windows.Forms.Label()
        Me.txtSiire_To = New NnsTextBox.NnsTextBox()
        Me.txtSiire_From = New NnsTextBox.NnsTextBox()
        Me.lblSiireNM_From = New System.Windows.Forms.Label()
        Me.lblSiireCD = New System.Windows.Forms.Label()
        Me.cboPrinter = New System.Windows.Forms.ComboBox()
        Me.cntPanel1 = New System.Windows.Forms.Panel()
        Me.lbl06 = New System.Windows.Forms.Label()
        Me.btn06 = New System.Windows.Forms.Button()
        Me.lbl12 = New System.Windows.Forms.Label()
        Me.btn12 = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lbl09 = New System.Windows.Forms.Label()
        Me.lbl07 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lbl11 = New System.Windows.Forms.Label()
        Me.lbl05 = New System.Windows.Forms.Label()
        Me.lbl04 = New System.Windows.Forms.Label()
        Me.lbl03 = New System.Windows.Forms.Label()
        Me.lbl02 = New System.Windows.Forms.Label()
        Me.btn11 = New System.Windows.Forms.Button()
        Me.btn09 = New System.Windows.Forms.Button()
        Me.btn07 = New System.Windows.Forms.Button()
        Me.btn05 = New System.Windows.Forms.Button()
        Me.btn04 = New System.Windows.Forms.Button()
        Me.btn01 = New System.Windows.Forms.Button()
        Me.btn02 = New System.Windows.Forms.Button()
        Me.btn03 = New System.Windows.Forms.Button()
        Me.lbl01 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl抽出件数 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl選択件数 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkCut = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkOutCut = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtJAN = New NnsTextBox.NnsTextBox()
        Me.lblGuid_Denp = New System.Windows.Forms.Label()
        Me.lblJan = New System.Windows.Forms.Label()
        Me.lblGuid_SDate = New System.Windows.Forms.Label()
        Me.lblDenp = New System.Windows.Forms.Label()
        Me.txtDenp = New NnsTextBox.NnsTextBox()
        Me.txtSiire = New NnsTextBox.NnsTextBox()
        Me.lblS_Date = New System.Windows.Forms.Label()
        Me.cboTenpo_To = New System.Windows.Forms.ComboBox()
        Me.cboTenpo_From = New System.Windows.Forms.ComboBox()
        Me.lblTenpoNM_To = New System.Windows.Forms.Label()
        Me.txtTenpo_To = New NnsTextBox.NnsTextBox()
        Me.lblTenpoから = New System.Windows.Forms.Label()
        Me.lblTenpoNM_From = New System.Windows.Forms.Label()
        Me.txtTenpo_From = New NnsTextBox.NnsTextBox()
        Me.lblTenpo = New System.Windows.Forms.Label()
        Me.chkDelPrint = New System.Windows.Forms.CheckBox()
        Me.cboSiire_From = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboData = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnComplete = New System.Windows.Forms.Button()
        Me.tmrAutoManual = New System.Windows.Forms.Timer(Me.components)
        Me.btnDownLoadProg = New System.Windows.Forms.Button()
        CType(Me.dgvTAG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cntPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CntHP
        '
        Me.CntHP.Location = New System.Drawing.Point(0, -4)
        Me.CntHP.Name = "CntHP"
        Me.CntHP.Size = New System.Drawing.Size(1012, 96)
        Me.CntHP.TabIndex = 0
        Me.CntHP.TabStop = False
        '
        'lbl処理区分
        '
        Me.lbl処理区分.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl処理区分.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl処理区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl処理区分.Location = New System.Drawing.Point(8, 60)
        Me.lbl処理区分.Name = "lbl処理区分"
        Me.lbl処理区分.Size = New System.Drawing.Size(152, 28)
        Me.lbl処理区分.TabIndex = 3
        Me.lbl処理区分.Text = "処理区分"
        '
        'dgvTAG
        '
        Me.dgvTAG.AllowUserToAddRows = False
        Me.dgvTAG.AllowUserToDeleteRows = False
        Me.dgvTAG.AllowUserToResizeRows = False
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTAG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvTAG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTAG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MAISUU, Me.HINBAN, Me.S_DATE, Me.CD, Me.NM, Me.COLOR_NM, Me.SIZE_NM, Me.UKINS, Me.UKIN, Me.Complete, Me.DKINS, Me.DKIN, Me.TEIKA, Me.BUMON, Me.BUMON_NM, Me.SIIRE_NM, Me.MAKER_NM, Me.TENPO, Me.DENPNO, Me.KUBN, Me.SIIRE, Me.MAKER, Me.DENP, Me.SEQ, Me.GYO, Me.MGYO, Me.CD2, Me.COLONO, Me.CM1_CD, Me.CM2_CD, Me.CM1, Me.CM2, Me.ITAK, Me.NDATE, Me.KISETU, Me.JAN2_UKIN, Me.SIZENO, Me.TANTO, Me.KISETU_NM, Me.BUNRI, Me.SIZE_ALL, Me.MEMO1, Me.MEMO2, Me.KOSU, Me.CLASS_CD, Me.TaxRate})
        Me.dgvTAG.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvTAG.EnableHeadersVisualStyles = False
        Me.dgvTAG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dgvTAG.Location = New System.Drawing.Point(20, 240)
        Me.dgvTAG.Name = "dgvTAG"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTAG.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvTAG.RowHeadersVisible = False
        Me.dgvTAG.RowHeadersWidth = 25
        Me.dgvTAG.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvTAG.RowTemplate.Height = 21
        Me.dgvTAG.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTAG.Size = New System.Drawing.Size(962, 368)
        Me.dgvTAG.TabIndex = 2
        '
        'MAISUU
        '
        Me.MAISUU.DataPropertyName = "MAISUU"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle1.NullValue = "0"
        Me.MAISUU.DefaultCellStyle = DataGridViewCellStyle1
        Me.MAISUU.Frozen = True
        Me.MAISUU.HeaderText = "枚数"
        Me.MAISUU.Name = "MAISUU"
        Me.MAISUU.Width = 55
        '
        'HINBAN
        '
        Me.HINBAN.DataPropertyName = "HINBAN"
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HINBAN.DefaultCellStyle = DataGridViewCellStyle2
        Me.HINBAN.Frozen = True
        Me.HINBAN.HeaderText = "品番"
        Me.HINBAN.Name = "HINBAN"
        Me.HINBAN.ReadOnly = True
        Me.HINBAN.Width = 115
        '
        'S_DATE
        '
        Me.S_DATE.DataPropertyName = "S_DATE"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.Format = "0000/00/00"
        Me.S_DATE.DefaultCellStyle = DataGridViewCellStyle3
        Me.S_DATE.HeaderText = "処理日"
        Me.S_DATE.Name = "S_DATE"
        Me.S_DATE.ReadOnly = True
        '
        'CD
        '
        Me.CD.DataPropertyName = "CD"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CD.DefaultCellStyle = DataGridViewCellStyle4
        Me.CD.HeaderText = "商品コード"
        Me.CD.Name = "CD"
        Me.CD.ReadOnly = True
        Me.CD.Width = 120
        '
        'NM
        '
        Me.NM.DataPropertyName = "NM"
        DataGridViewCellStyle5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NM.DefaultCellStyle = DataGridViewCellStyle5
        Me.NM.HeaderText = "商品名称"
        Me.NM.Name = "NM"
        Me.NM.ReadOnly = True
        Me.NM.Width = 160
        '
        'COLOR_NM
        '
        Me.COLOR_NM.DataPropertyName = "COLOR_NM"
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.COLOR_NM.DefaultCellStyle = DataGridViewCellStyle6
        Me.COLOR_NM.HeaderText = "カラー"
        Me.COLOR_NM.Name = "COLOR_NM"
        Me.COLOR_NM.ReadOnly = True
        '
        'SIZE_NM
        '
        Me.SIZE_NM.DataPropertyName = "SIZE_NM"
        DataGridViewCellStyle7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SIZE_NM.DefaultCellStyle = DataGridViewCellStyle7
        Me.SIZE_NM.HeaderText = "サイズ"
        Me.SIZE_NM.Name = "SIZE_NM"
        Me.SIZE_NM.ReadOnly = True
        Me.SIZE_NM.Width = 79
        '
        'UKINS
        '
        Me.UKINS.DataPropertyName = "UKINS"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle8.Format = "N0"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.UKINS.DefaultCellStyle = DataGridViewCellStyle8
        Me.UKINS.HeaderText = "売価（税込）"
        Me.UKINS.Name = "UKINS"
        Me.UKINS.ReadOnly = True
        Me.UKINS.Width = 90
        '
        'UKIN
        '
        Me.UKIN.DataPropertyName = "UKIN"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle9.Format = "N0"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.UKIN.DefaultCellStyle = DataGridViewCellStyle9
        Me.UKIN.HeaderText = "売価（税抜）"
        Me.UKIN.Name = "UKIN"
        Me.UKIN.ReadOnly = True
        Me.UKIN.Width = 90
        '
        'Complete
        '
        Me.Complete.DataPropertyName = "Complete"
        Me.Complete.FalseValue = "0"
        Me.Complete.HeaderText = "完了"
        Me.Complete.IndeterminateValue = "0"
        Me.Complete.Name = "Complete"
        Me.Complete.TrueValue = "1"
        Me.Complete.Width = 50
        '
        'DKINS
        '
        Me.DKINS.DataPropertyName = "DKINS"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle10.Format = "N0"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.DKINS.DefaultCellStyle = DataGridViewCellStyle10
        Me.DKINS.HeaderText = "原価（税込）"
        Me.DKINS.Name = "DKINS"
        Me.DKINS.ReadOnly = True
        '
        'DKIN
        '
        Me.DKIN.DataPropertyName = "DKIN"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle11.Format = "N0"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.DKIN.DefaultCellStyle = DataGridViewCellStyle11
        Me.DKIN.HeaderText = "原価（税抜）"
        Me.DKIN.Name = "DKIN"
        Me.DKIN.ReadOnly = True
        '
        'TEIKA
        '
        Me.TEIKA.DataPropertyName = "TEIKA"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle14.Format = "N0"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.TEIKA.DefaultCellStyle = DataGridViewCellStyle14
        Me.TEIKA.HeaderText = "定価"
        Me.TEIKA.Name = "TEIKA"
        Me.TEIKA.ReadOnly = True
        '
        'BUMON
        '
        Me.BUMON.DataPropertyName = "BUMON"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BUMON.DefaultCellStyle = DataGridViewCellStyle15
        Me.BUMON.HeaderText = "部門"
        Me.BUMON.Name = "BUMON"
        Me.BUMON.ReadOnly = True
        Me.BUMON.Width = 60
        '
        'BUMON_NM
        '
        Me.BUMON_NM.DataPropertyName = "BUMON_NM"
        Me.BUMON_NM.HeaderText = "部門名"
        Me.BUMON_NM.Name = "BUMON_NM"
        Me.BUMON_NM.ReadOnly = True
        '
        'SIIRE_NM
        '
        Me.SIIRE_NM.DataPropertyName = "SIIRE_NM"
        Me.SIIRE_NM.HeaderText = "仕入先名"
        Me.SIIRE_NM.Name = "SIIRE_NM"
        Me.SIIRE_NM.ReadOnly = True
        '
        'MAKER_NM
        '
        Me.MAKER_NM.DataPropertyName = "MAKER_NM"
        Me.MAKER_NM.HeaderText = "メーカー名"
        Me.MAKER_NM.Name = "MAKER_NM"
        Me.MAKER_NM.ReadOnly = True
        '
        'TENPO
        '
        Me.TENPO.DataPropertyName = "TENPO"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TENPO.DefaultCellStyle = DataGridViewCellStyle16
        Me.TENPO.HeaderText = "店舗"
        Me.TENPO.Name = "TENPO"
        Me.TENPO.ReadOnly = True
        Me.TENPO.Width = 60
        '
        'DENPNO
        '
        Me.DENPNO.DataPropertyName = "DENPNO"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DENPNO.DefaultCellStyle = DataGridViewCellStyle17
        Me.DENPNO.HeaderText = "伝票種類"
        Me.DENPNO.Name = "DENPNO"
        Me.DENPNO.ReadOnly = True
        Me.DENPNO.Width = 60
        '
        'KUBN
        '
        Me.KUBN.DataPropertyName = "KUBN"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.KUBN.DefaultCellStyle = DataGridViewCellStyle18
        Me.KUBN.HeaderText = "区分"
        Me.KUBN.Name = "KUBN"
        Me.KUBN.ReadOnly = True
        Me.KUBN.Width = 50
        '
        'SIIRE
        '
        Me.SIIRE.DataPropertyName = "SIIRE"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SIIRE.DefaultCellStyle = DataGridViewCellStyle19
        Me.SIIRE.HeaderText = "仕入先"
        Me.SIIRE.Name = "SIIRE"
        Me.SIIRE.ReadOnly = True
        Me.SIIRE.Width = 60
        '
        'MAKER
        '
        Me.MAKER.DataPropertyName = "MAKER"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MAKER.DefaultCellStyle = DataGridViewCellStyle20
        Me.MAKER.HeaderText = "メーカー"
        Me.MAKER.Name = "MAKER"
        Me.MAKER.ReadOnly = True
        Me.MAKER.Width = 60
        '
        'DENP
        '
        Me.DENP.DataPropertyName = "DENP"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DENP.DefaultCellStyle = DataGridViewCellStyle21
        Me.DENP.HeaderText = "伝票番号"
        Me.DENP.Name = "DENP"
        Me.DENP.ReadOnly = True
        Me.DENP.Width = 70
        '
        'SEQ
        '
        Me.SEQ.DataPropertyName = "SEQ"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SEQ.DefaultCellStyle = DataGridViewCellStyle22
        Me.SEQ.HeaderText = "SEQ"
        Me.SEQ.Name = "SEQ"
        Me.SEQ.ReadOnly = True
        Me.SEQ.Width = 50
        '
        'GYO
        '
        Me.GYO.DataPropertyName = "GYO"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GYO.DefaultCellStyle = DataGridViewCellStyle23
        Me.GYO.HeaderText = "GYO"
        Me.GYO.Name = "GYO"
        Me.GYO.ReadOnly = True
        Me.GYO.Width = 50
        '
        'MGYO
        '
        Me.MGYO.DataPropertyName = "MGYO"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MGYO.DefaultCellStyle = DataGridViewCellStyle24
        Me.MGYO.HeaderText = "MGYO"
        Me.MGYO.Name = "MGYO"
        Me.MGYO.ReadOnly = True
        Me.MGYO.Width = 50
        '
        'CD2
        '
        Me.CD2.DataPropertyName = "CD2"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle25.NullValue = Nothing
        Me.CD2.DefaultCellStyle = DataGridViewCellStyle25
        Me.CD2.HeaderText = "JAN2"
        Me.CD2.Name = "CD2"
        Me.CD2.ReadOnly = True
        Me.CD2.Width = 120
        '
        'COLONO
        '
        Me.COLONO.DataPropertyName = "COLONO"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.COLONO.DefaultCellStyle = DataGridViewCellStyle26
        Me.COLONO.HeaderText = "カラー番号"
        Me.COLONO.Name = "COLONO"
        Me.COLONO.ReadOnly = True
        Me.COLONO.Width = 70
        '
        'CM1_CD
        '
        Me.CM1_CD.DataPropertyName = "CM1_CD"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CM1_CD.DefaultCellStyle = DataGridViewCellStyle27
        Me.CM1_CD.HeaderText = "CM1_CD"
        Me.CM1_CD.Name = "CM1_CD"
        Me.CM1_CD.ReadOnly = True
        Me.CM1_CD.Width = 50
        '
        'CM2_CD
        '
        Me.CM2_CD.DataPropertyName = "CM2_CD"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CM2_CD.DefaultCellStyle = DataGridViewCellStyle28
        Me.CM2_CD.HeaderText = "CM2_CD"
        Me.CM2_CD.Name = "CM2_CD"
        Me.CM2_CD.ReadOnly = True
        Me.CM2_CD.Width = 50
        '
        'CM1
        '
        Me.CM1.DataPropertyName = "CM1"
        Me.CM1.HeaderText = "CM1"
        Me.CM1.Name = "CM1"
        Me.CM1.ReadOnly = True
        '
        'CM2
        '
        Me.CM2.DataPropertyName = "CM2"
        Me.CM2.HeaderText = "CM2"
        Me.CM2.Name = "CM2"
        Me.CM2.ReadOnly = True
        '
        'ITAK
        '
        Me.ITAK.DataPropertyName = "ITAK"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ITAK.DefaultCellStyle = DataGridViewCellStyle29
        Me.ITAK.HeaderText = "委託"
        Me.ITAK.Name = "ITAK"
        Me.ITAK.ReadOnly = True
        Me.ITAK.Width = 50
        '
        'NDATE
        '
        Me.NDATE.DataPropertyName = "NDATE"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle30.Format = "0000/00/00"
        Me.NDATE.DefaultCellStyle = DataGridViewCellStyle30
        Me.NDATE.HeaderText = "納品日"
        Me.NDATE.Name = "NDATE"
        Me.NDATE.ReadOnly = True
        '
        'KISETU
        '
        Me.KISETU.DataPropertyName = "KISETU"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KISETU.DefaultCellStyle = DataGridViewCellStyle31
        Me.KISETU.HeaderText = "季節"
        Me.KISETU.Name = "KISETU"
        Me.KISETU.ReadOnly = True
        Me.KISETU.Width = 50
        '
        'JAN2_UKIN
        '
        Me.JAN2_UKIN.DataPropertyName = "JAN2_UKIN"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.JAN2_UKIN.DefaultCellStyle = DataGridViewCellStyle32
        Me.JAN2_UKIN.HeaderText = "JAN2 税抜"
        Me.JAN2_UKIN.Name = "JAN2_UKIN"
        Me.JAN2_UKIN.ReadOnly = True
        Me.JAN2_UKIN.Width = 120
        '
        'SIZENO
        '
        Me.SIZENO.DataPropertyName = "SIZENO"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SIZENO.DefaultCellStyle = DataGridViewCellStyle33
        Me.SIZENO.HeaderText = "サイズ番号"
        Me.SIZENO.Name = "SIZENO"
        Me.SIZENO.ReadOnly = True
        Me.SIZENO.Width = 70
        '
        'TANTO
        '
        Me.TANTO.DataPropertyName = "TANTO"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TANTO.DefaultCellStyle = DataGridViewCellStyle34
        Me.TANTO.HeaderText = "担当者"
        Me.TANTO.Name = "TANTO"
        Me.TANTO.ReadOnly = True
        Me.TANTO.Width = 70
        '
        'KISETU_NM
        '
        Me.KISETU_NM.DataPropertyName = "KISETU_NM"
        Me.KISETU_NM.HeaderText = "季節名"
        Me.KISETU_NM.Name = "KISETU_NM"
        Me.KISETU_NM.ReadOnly = True
        '
        'BUNRI
        '
        Me.BUNRI.DataPropertyName = "BUNRI"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BUNRI.DefaultCellStyle = DataGridViewCellStyle35
        Me.BUNRI.HeaderText = "分類"
        Me.BUNRI.Name = "BUNRI"
        Me.BUNRI.ReadOnly = True
        Me.BUNRI.Width = 50
        '
        'SIZE_ALL
        '
        Me.SIZE_ALL.DataPropertyName = "SIZE_ALL"
        Me.SIZE_ALL.HeaderText = "全サイズ"
        Me.SIZE_ALL.Name = "SIZE_ALL"
        Me.SIZE_ALL.ReadOnly = True
        '
        'MEMO1
        '
        Me.MEMO1.DataPropertyName = "MEMO1"
        Me.MEMO1.HeaderText = "備考１"
        Me.MEMO1.Name = "MEMO1"
        Me.MEMO1.Width = 150
        '
        'MEMO2
        '
        Me.MEMO2.DataPropertyName = "MEMO2"
        Me.MEMO2.HeaderText = "備考２"
        Me.MEMO2.Name = "MEMO2"
        Me.MEMO2.Width = 150
        '
        'KOSU
        '
        Me.KOSU.DataPropertyName = "KOSU"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle36.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KOSU.DefaultCellStyle = DataGridViewCellStyle36
        Me.KOSU.HeaderText = "  数量"
        Me.KOSU.Name = "KOSU"
        Me.KOSU.ReadOnly = True
        Me.KOSU.Width = 60
        '
        'CLASS_CD
        '
        Me.CLASS_CD.DataPropertyName = "CLASS"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle37.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CLASS_CD.DefaultCellStyle = DataGridViewCellStyle37
        Me.CLASS_CD.HeaderText = "クラス"
        Me.CLASS_CD.Name = "CLASS_CD"
        Me.CLASS_CD.ReadOnly = True
        Me.CLASS_CD.Width = 50
        '
        'TaxRate
        '
        Me.TaxRate.DataPropertyName = "TaxRate"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TaxRate.DefaultCellStyle = DataGridViewCellStyle38
        Me.TaxRate.HeaderText = "税率"
        Me.TaxRate.Name = "TaxRate"
        Me.TaxRate.ReadOnly = True
        Me.TaxRate.Width = 60
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Location = New System.Drawing.Point(612, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(162, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "入力無き場合は 検索条件外"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboSiire_To
        '
        Me.cboSiire_To.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cboSiire_To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSiire_To.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboSiire_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboSiire_To.FormattingEnabled = True
        Me.cboSiire_To.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboSiire_To.Location = New System.Drawing.Point(532, 48)
        Me.cboSiire_To.MaxDropDownItems = 10
        Me.cboSiire_To.Name = "cboSiire_To"
        Me.cboSiire_To.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSiire_To.Size = New System.Drawing.Size(20, 21)
        Me.cboSiire_To.TabIndex = 11
        Me.cboSiire_To.TabStop = False
        Me.cboSiire_To.Tag = "1"
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(408, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 22)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "～"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboLayout
        '
        Me.cboLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLayout.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboLayout.FormattingEnabled = True
        Me.cboLayout.Location = New System.Drawing.Point(116, 20)
        Me.cboLayout.Name = "cboLayout"
        Me.cboLayout.Size = New System.Drawing.Size(284, 23)
        Me.cboLayout.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(12, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 22)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "レイアウト :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt品番
        '
        Me.txt品番.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt品番.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt品番.Location = New System.Drawing.Point(476, 20)
        Me.txt品番.MaxLength = 15
        Me.txt品番.Name = "txt品番"
        Me.txt品番.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txt品番.NnsDecimal = 0
        Me.txt品番.NnsDefault = ""
        Me.txt品番.NnsErrValue = False
        Me.txt品番.NnsExitCheck = True
        Me.txt品番.NnsFormat = ""
        Me.txt品番.NnsMaxByte = 32767
        Me.txt品番.NnsMaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txt品番.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt品番.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.文字
        Me.txt品番.NnsMsg = ""
        Me.txt品番.NnsNextFocus = True
        Me.txt品番.NnsOnlyChar = ""
        Me.txt品番.NnsSelAll = True
        Me.txt品番.Nnsﾏｲﾅｽ = False
        Me.txt品番.Size = New System.Drawing.Size(132, 22)
        Me.txt品番.TabIndex = 1
        Me.txt品番.Tag = "5"
        Me.txt品番.Text = "123456789012345"
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(408, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 22)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "品　番:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSiireNM_To
        '
        Me.lblSiireNM_To.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSiireNM_To.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSiireNM_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiireNM_To.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSiireNM_To.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSiireNM_To.Location = New System.Drawing.Point(552, 48)
        Me.lblSiireNM_To.Name = "lblSiireNM_To"
        Me.lblSiireNM_To.Size = New System.Drawing.Size(176, 22)
        Me.lblSiireNM_To.TabIndex = 12
        Me.lblSiireNM_To.Text = "12345678901234567890"
        Me.lblSiireNM_To.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSiire_To
        '
        Me.txtSiire_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSiire_To.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSiire_To.Location = New System.Drawing.Point(444, 48)
        Me.txtSiire_To.MaxLength = 9
        Me.txtSiire_To.Name = "txtSiire_To"
        Me.txtSiire_To.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtSiire_To.NnsDecimal = 0
        Me.txtSiire_To.NnsDefault = "0"
        Me.txtSiire_To.NnsErrValue = False
        Me.txtSiire_To.NnsExitCheck = True
        Me.txtSiire_To.NnsFormat = ""
        Me.txtSiire_To.NnsMaxByte = 32767
        Me.txtSiire_To.NnsMaxValue = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtSiire_To.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSiire_To.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txtSiire_To.NnsMsg = "入力の値が正しくありません"
        Me.txtSiire_To.NnsNextFocus = True
        Me.txtSiire_To.NnsOnlyChar = ""
        Me.txtSiire_To.NnsSelAll = True
        Me.txtSiire_To.Nnsﾏｲﾅｽ = False
        Me.txtSiire_To.Size = New System.Drawing.Size(88, 22)
        Me.txtSiire_To.TabIndex = 3
        Me.txtSiire_To.Tag = "5"
        Me.txtSiire_To.Text = "123456789"
        Me.txtSiire_To.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSiire_From
        '
        Me.txtSiire_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSiire_From.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSiire_From.Location = New System.Drawing.Point(116, 48)
        Me.txtSiire_From.MaxLength = 9
        Me.txtSiire_From.Name = "txtSiire_From"
        Me.txtSiire_From.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtSiire_From.NnsDecimal = 0
        Me.txtSiire_From.NnsDefault = "0"
        Me.txtSiire_From.NnsErrValue = False
        Me.txtSiire_From.NnsExitCheck = True
        Me.txtSiire_From.NnsFormat = ""
        Me.txtSiire_From.NnsMaxByte = 32767
        Me.txtSiire_From.NnsMaxValue = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtSiire_From.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSiire_From.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txtSiire_From.NnsMsg = "入力の値が正しくありません"
        Me.txtSiire_From.NnsNextFocus = True
        Me.txtSiire_From.NnsOnlyChar = ""
        Me.txtSiire_From.NnsSelAll = True
        Me.txtSiire_From.Nnsﾏｲﾅｽ = False
        Me.txtSiire_From.Size = New System.Drawing.Size(88, 22)
        Me.txtSiire_From.TabIndex = 2
        Me.txtSiire_From.Tag = "5"
        Me.txtSiire_From.Text = "123456789"
        Me.txtSiire_From.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSiireNM_From
        '
        Me.lblSiireNM_From.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSiireNM_From.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSiireNM_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiireNM_From.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSiireNM_From.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSiireNM_From.Location = New System.Drawing.Point(224, 48)
        Me.lblSiireNM_From.Name = "lblSiireNM_From"
        Me.lblSiireNM_From.Size = New System.Drawing.Size(176, 22)
        Me.lblSiireNM_From.TabIndex = 9
        Me.lblSiireNM_From.Text = "12345678901234567890"
        Me.lblSiireNM_From.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSiireCD
        '
        Me.lblSiireCD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSiireCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiireCD.ForeColor = System.Drawing.Color.Black
        Me.lblSiireCD.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSiireCD.Location = New System.Drawing.Point(12, 48)
        Me.lblSiireCD.Name = "lblSiireCD"
        Me.lblSiireCD.Size = New System.Drawing.Size(104, 22)
        Me.lblSiireCD.TabIndex = 13
        Me.lblSiireCD.Text = "ブランド :"
        Me.lblSiireCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPrinter
        '
        Me.cboPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrinter.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboPrinter.FormattingEnabled = True
        Me.cboPrinter.Location = New System.Drawing.Point(8, 20)
        Me.cboPrinter.Name = "cboPrinter"
        Me.cboPrinter.Size = New System.Drawing.Size(168, 23)
        Me.cboPrinter.TabIndex = 0
        '
        'cntPanel1
        '
        Me.cntPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cntPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cntPanel1.Controls.Add(Me.lbl06)
        Me.cntPanel1.Controls.Add(Me.btn06)
        Me.cntPanel1.Controls.Add(Me.lbl12)
        Me.cntPanel1.Controls.Add(Me.btn12)
        Me.cntPanel1.Controls.Add(Me.lblMessage)
        Me.cntPanel1.Controls.Add(Me.lbl09)
        Me.cntPanel1.Controls.Add(Me.lbl07)
        Me.cntPanel1.Controls.Add(Me.ProgressBar1)
        Me.cntPanel1.Controls.Add(Me.lbl11)
        Me.cntPanel1.Controls.Add(Me.lbl05)
        Me.cntPanel1.Controls.Add(Me.lbl04)
        Me.cntPanel1.Controls.Add(Me.lbl03)
        Me.cntPanel1.Controls.Add(Me.lbl02)
        Me.cntPanel1.Controls.Add(Me.btn11)
        Me.cntPanel1.Controls.Add(Me.btn09)
        Me.cntPanel1.Controls.Add(Me.btn07)
        Me.cntPanel1.Controls.Add(Me.btn05)
        Me.cntPanel1.Controls.Add(Me.btn04)
        Me.cntPanel1.Controls.Add(Me.btn01)
        Me.cntPanel1.Controls.Add(Me.btn02)
        Me.cntPanel1.Controls.Add(Me.btn03)
        Me.cntPanel1.Controls.Add(Me.lbl01)
        Me.cntPanel1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.cntPanel1.Location = New System.Drawing.Point(0, 612)
        Me.cntPanel1.Name = "cntPanel1"
        Me.cntPanel1.Size = New System.Drawing.Size(1016, 99)
        Me.cntPanel1.TabIndex = 3
        '
        'lbl06
        '
        Me.lbl06.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl06.BackColor = System.Drawing.Color.Silver
        Me.lbl06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl06.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl06.Location = New System.Drawing.Point(468, 40)
        Me.lbl06.Name = "lbl06"
        Me.lbl06.Size = New System.Drawing.Size(78, 20)
        Me.lbl06.TabIndex = 15
        Me.lbl06.Text = "F6"
        Me.lbl06.Visible = False
        '
        'btn06
        '
        Me.btn06.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn06.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn06.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn06.Location = New System.Drawing.Point(468, 60)
        Me.btn06.Name = "btn06"
        Me.btn06.Size = New System.Drawing.Size(86, 32)
        Me.btn06.TabIndex = 4
        Me.btn06.Tag = "5"
        Me.btn06.Text = "選択解除"
        Me.btn06.UseVisualStyleBackColor = True
        Me.btn06.Visible = False
        '
        'lbl12
        '
        Me.lbl12.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl12.BackColor = System.Drawing.Color.Silver
        Me.lbl12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl12.Location = New System.Drawing.Point(900, 40)
        Me.lbl12.Name = "lbl12"
        Me.lbl12.Size = New System.Drawing.Size(78, 20)
        Me.lbl12.TabIndex = 19
        Me.lbl12.Text = "F12"
        '
        'btn12
        '
        Me.btn12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn12.Location = New System.Drawing.Point(900, 60)
        Me.btn12.Name = "btn12"
        Me.btn12.Size = New System.Drawing.Size(80, 32)
        Me.btn12.TabIndex = 1
        Me.btn12.Tag = "11"
        Me.btn12.Text = "印刷"
        Me.btn12.UseVisualStyleBackColor = True
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMessage.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMessage.Location = New System.Drawing.Point(20, 8)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(764, 26)
        Me.lblMessage.TabIndex = 21
        Me.lblMessage.Text = "処理中です"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl09
        '
        Me.lbl09.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl09.BackColor = System.Drawing.Color.Silver
        Me.lbl09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl09.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl09.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl09.Location = New System.Drawing.Point(704, 40)
        Me.lbl09.Name = "lbl09"
        Me.lbl09.Size = New System.Drawing.Size(78, 20)
        Me.lbl09.TabIndex = 17
        Me.lbl09.Text = "F9"
        '
        'lbl07
        '
        Me.lbl07.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl07.BackColor = System.Drawing.Color.Silver
        Me.lbl07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl07.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl07.Location = New System.Drawing.Point(556, 40)
        Me.lbl07.Name = "lbl07"
        Me.lbl07.Size = New System.Drawing.Size(78, 20)
        Me.lbl07.TabIndex = 16
        Me.lbl07.Text = "F7"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Enabled = False
        Me.ProgressBar1.Location = New System.Drawing.Point(804, 16)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(192, 16)
        Me.ProgressBar1.TabIndex = 20
        '
        'lbl11
        '
        Me.lbl11.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl11.BackColor = System.Drawing.Color.Silver
        Me.lbl11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl11.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl11.Location = New System.Drawing.Point(804, 40)
        Me.lbl11.Name = "lbl11"
        Me.lbl11.Size = New System.Drawing.Size(78, 20)
        Me.lbl11.TabIndex = 18
        Me.lbl11.Text = "F11"
        '
        'lbl05
        '
        Me.lbl05.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl05.BackColor = System.Drawing.Color.Silver
        Me.lbl05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl05.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl05.Location = New System.Drawing.Point(380, 40)
        Me.lbl05.Name = "lbl05"
        Me.lbl05.Size = New System.Drawing.Size(78, 20)
        Me.lbl05.TabIndex = 14
        Me.lbl05.Text = "F5"
        Me.lbl05.Visible = False
        '
        'lbl04
        '
        Me.lbl04.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl04.BackColor = System.Drawing.Color.Silver
        Me.lbl04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl04.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl04.Location = New System.Drawing.Point(264, 40)
        Me.lbl04.Name = "lbl04"
        Me.lbl04.Size = New System.Drawing.Size(78, 20)
        Me.lbl04.TabIndex = 13
        Me.lbl04.Text = "F4"
        '
        'lbl03
        '
        Me.lbl03.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl03.BackColor = System.Drawing.Color.Silver
        Me.lbl03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl03.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl03.Location = New System.Drawing.Point(184, 40)
        Me.lbl03.Name = "lbl03"
        Me.lbl03.Size = New System.Drawing.Size(78, 20)
        Me.lbl03.TabIndex = 12
        Me.lbl03.Text = "F3"
        '
        'lbl02
        '
        Me.lbl02.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl02.BackColor = System.Drawing.Color.Silver
        Me.lbl02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl02.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl02.Location = New System.Drawing.Point(96, 40)
        Me.lbl02.Name = "lbl02"
        Me.lbl02.Size = New System.Drawing.Size(78, 20)
        Me.lbl02.TabIndex = 11
        Me.lbl02.Text = "F2"
        Me.lbl02.Visible = False
        '
        'btn11
        '
        Me.btn11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn11.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn11.Location = New System.Drawing.Point(804, 60)
        Me.btn11.Name = "btn11"
        Me.btn11.Size = New System.Drawing.Size(80, 32)
        Me.btn11.TabIndex = 0
        Me.btn11.Tag = "11"
        Me.btn11.Text = "検索"
        Me.btn11.UseVisualStyleBackColor = True
        '
        'btn09
        '
        Me.btn09.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn09.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn09.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn09.Location = New System.Drawing.Point(704, 60)
        Me.btn09.Name = "btn09"
        Me.btn09.Size = New System.Drawing.Size(88, 32)
        Me.btn09.TabIndex = 2
        Me.btn09.Tag = "9"
        Me.btn09.Text = "テスト印刷"
        Me.btn09.UseVisualStyleBackColor = True
        '
        'btn07
        '
        Me.btn07.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn07.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn07.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn07.Location = New System.Drawing.Point(556, 60)
        Me.btn07.Name = "btn07"
        Me.btn07.Size = New System.Drawing.Size(88, 32)
        Me.btn07.TabIndex = 3
        Me.btn07.Tag = "7"
        Me.btn07.Text = "手動入力"
        Me.btn07.UseVisualStyleBackColor = True
        '
        'btn05
        '
        Me.btn05.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn05.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn05.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn05.Location = New System.Drawing.Point(380, 60)
        Me.btn05.Name = "btn05"
        Me.btn05.Size = New System.Drawing.Size(86, 32)
        Me.btn05.TabIndex = 5
        Me.btn05.Tag = "5"
        Me.btn05.Text = "全 選択"
        Me.btn05.UseVisualStyleBackColor = True
        Me.btn05.Visible = False
        '
        'btn04
        '
        Me.btn04.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btn04.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn04.Location = New System.Drawing.Point(264, 60)
        Me.btn04.Name = "btn04"
        Me.btn04.Size = New System.Drawing.Size(116, 32)
        Me.btn04.TabIndex = 6
        Me.btn04.Tag = "4"
        Me.btn04.Text = "レイアウト編集"
        Me.btn04.UseVisualStyleBackColor = True
        '
        'btn01
        '
        Me.btn01.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn01.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn01.Location = New System.Drawing.Point(16, 60)
        Me.btn01.Name = "btn01"
        Me.btn01.Size = New System.Drawing.Size(80, 32)
        Me.btn01.TabIndex = 9
        Me.btn01.Tag = "1"
        Me.btn01.Text = "終了"
        Me.btn01.UseVisualStyleBackColor = True
        '
        'btn02
        '
        Me.btn02.BackColor = System.Drawing.Color.MistyRose
        Me.btn02.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn02.Location = New System.Drawing.Point(96, 60)
        Me.btn02.Name = "btn02"
        Me.btn02.Size = New System.Drawing.Size(88, 32)
        Me.btn02.TabIndex = 8
        Me.btn02.Tag = "2"
        Me.btn02.Text = "商品登録"
        Me.btn02.UseVisualStyleBackColor = False
        '
        'btn03
        '
        Me.btn03.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn03.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn03.Location = New System.Drawing.Point(184, 60)
        Me.btn03.Name = "btn03"
        Me.btn03.Size = New System.Drawing.Size(80, 32)
        Me.btn03.TabIndex = 7
        Me.btn03.Tag = "3"
        Me.btn03.Text = "中止"
        Me.btn03.UseVisualStyleBackColor = True
        '
        'lbl01
        '
        Me.lbl01.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl01.BackColor = System.Drawing.Color.Silver
        Me.lbl01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl01.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl01.Location = New System.Drawing.Point(16, 40)
        Me.lbl01.Name = "lbl01"
        Me.lbl01.Size = New System.Drawing.Size(78, 20)
        Me.lbl01.TabIndex = 10
        Me.lbl01.Text = "F1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(24, 222)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(286, 15)
        Me.Label1.TabIndex = 505
        Me.Label1.Text = "印刷枚数は各データ（各行）毎に変更出来ます"
        '
        'lbl抽出件数
        '
        Me.lbl抽出件数.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl抽出件数.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl抽出件数.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl抽出件数.Location = New System.Drawing.Point(864, 216)
        Me.lbl抽出件数.Name = "lbl抽出件数"
        Me.lbl抽出件数.Size = New System.Drawing.Size(60, 20)
        Me.lbl抽出件数.TabIndex = 506
        Me.lbl抽出件数.Text = "1,234"
        Me.lbl抽出件数.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(784, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 507
        Me.Label2.Text = "抽出件数："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(616, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 509
        Me.Label4.Text = "選択件数："
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl選択件数
        '
        Me.lbl選択件数.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl選択件数.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl選択件数.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl選択件数.Location = New System.Drawing.Point(696, 216)
        Me.lbl選択件数.Name = "lbl選択件数"
        Me.lbl選択件数.Size = New System.Drawing.Size(60, 20)
        Me.lbl選択件数.TabIndex = 508
        Me.lbl選択件数.Text = "1,234"
        Me.lbl選択件数.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(760, 220)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 15)
        Me.Label11.TabIndex = 510
        Me.Label11.Text = "／"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkCut
        '
        Me.chkCut.Checked = True
        Me.chkCut.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCut.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkCut.ForeColor = System.Drawing.Color.Red
        Me.chkCut.Location = New System.Drawing.Point(16, 80)
        Me.chkCut.Name = "chkCut"
        Me.chkCut.Size = New System.Drawing.Size(148, 20)
        Me.chkCut.TabIndex = 1
        Me.chkCut.Text = "１枚毎にカットする"
        Me.chkCut.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.chkOutCut)
        Me.GroupBox1.Controls.Add(Me.cboPrinter)
        Me.GroupBox1.Controls.Add(Me.chkCut)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(204, 104)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "プリンター"
        '
        'chkOutCut
        '
        Me.chkOutCut.Checked = True
        Me.chkOutCut.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOutCut.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkOutCut.ForeColor = System.Drawing.Color.Red
        Me.chkOutCut.Location = New System.Drawing.Point(16, 56)
        Me.chkOutCut.Name = "chkOutCut"
        Me.chkOutCut.Size = New System.Drawing.Size(148, 20)
        Me.chkOutCut.TabIndex = 1
        Me.chkOutCut.Text = "商品毎にカットする"
        Me.chkOutCut.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.txtJAN)
        Me.GroupBox2.Controls.Add(Me.lblGuid_Denp)
        Me.GroupBox2.Controls.Add(Me.lblJan)
        Me.GroupBox2.Controls.Add(Me.lblGuid_SDate)
        Me.GroupBox2.Controls.Add(Me.lblDenp)
        Me.GroupBox2.Controls.Add(Me.txtDenp)
        Me.GroupBox2.Controls.Add(Me.txtSiire)
        Me.GroupBox2.Controls.Add(Me.lblS_Date)
        Me.GroupBox2.Controls.Add(Me.cboTenpo_To)
        Me.GroupBox2.Controls.Add(Me.cboTenpo_From)
        Me.GroupBox2.Controls.Add(Me.lblTenpoNM_To)
        Me.GroupBox2.Controls.Add(Me.txtTenpo_To)
        Me.GroupBox2.Controls.Add(Me.lblTenpoから)
        Me.GroupBox2.Controls.Add(Me.lblTenpoNM_From)
        Me.GroupBox2.Controls.Add(Me.txtTenpo_From)
        Me.GroupBox2.Controls.Add(Me.lblTenpo)
        Me.GroupBox2.Controls.Add(Me.chkDelPrint)
        Me.GroupBox2.Controls.Add(Me.cboSiire_From)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.cboData)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblSiireCD)
        Me.GroupBox2.Controls.Add(Me.cboSiire_To)
        Me.GroupBox2.Controls.Add(Me.lblSiireNM_From)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtSiire_From)
        Me.GroupBox2.Controls.Add(Me.cboLayout)
        Me.GroupBox2.Controls.Add(Me.txtSiire_To)
        Me.GroupBox2.Controls.Add(Me.txt品番)
        Me.GroupBox2.Controls.Add(Me.lblSiireNM_To)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(220, 96)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(784, 164)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "検索条件"
        '
        'txtJAN
        '
        Me.txtJAN.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJAN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtJAN.Location = New System.Drawing.Point(656, 132)
        Me.txtJAN.MaxLength = 14
        Me.txtJAN.Name = "txtJAN"
        Me.txtJAN.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtJAN.NnsDecimal = 0
        Me.txtJAN.NnsDefault = "0"
        Me.txtJAN.NnsErrValue = False
        Me.txtJAN.NnsExitCheck = True
        Me.txtJAN.NnsFormat = ""
        Me.txtJAN.NnsMaxByte = 32767
        Me.txtJAN.NnsMaxValue = New Decimal(New Integer() {276447231, 23283, 0, 0})
        Me.txtJAN.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtJAN.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txtJAN.NnsMsg = "入力の値が正しくありません"
        Me.txtJAN.NnsNextFocus = False
        Me.txtJAN.NnsOnlyChar = ""
        Me.txtJAN.NnsSelAll = True
        Me.txtJAN.Nnsﾏｲﾅｽ = False
        Me.txtJAN.Size = New System.Drawing.Size(120, 22)
        Me.txtJAN.TabIndex = 9
        Me.txtJAN.Tag = "2"
        Me.txtJAN.Text = "1234567890123"
        Me.txtJAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGuid_Denp
        '
        Me.lblGuid_Denp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblGuid_Denp.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuid_Denp.ForeColor = System.Drawing.Color.Red
        Me.lblGuid_Denp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblGuid_Denp.Location = New System.Drawing.Point(500, 132)
        Me.lblGuid_Denp.Name = "lblGuid_Denp"
        Me.lblGuid_Denp.Size = New System.Drawing.Size(68, 28)
        Me.lblGuid_Denp.TabIndex = 36
        Me.lblGuid_Denp.Text = "ｾﾞﾛは 検索条件外"
        '
        'lblJan
        '
        Me.lblJan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblJan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJan.ForeColor = System.Drawing.Color.Black
        Me.lblJan.Location = New System.Drawing.Point(572, 132)
        Me.lblJan.Name = "lblJan"
        Me.lblJan.Size = New System.Drawing.Size(80, 22)
        Me.lblJan.TabIndex = 38
        Me.lblJan.Text = "商品ｺｰﾄﾞ :"
        Me.lblJan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGuid_SDate
        '
        Me.lblGuid_SDate.AutoSize = True
        Me.lblGuid_SDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblGuid_SDate.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuid_SDate.ForeColor = System.Drawing.Color.Red
        Me.lblGuid_SDate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblGuid_SDate.Location = New System.Drawing.Point(208, 140)
        Me.lblGuid_SDate.Name = "lblGuid_SDate"
        Me.lblGuid_SDate.Size = New System.Drawing.Size(105, 13)
        Me.lblGuid_SDate.TabIndex = 35
        Me.lblGuid_SDate.Text = "ｾﾞﾛは 検索条件外"
        Me.lblGuid_SDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDenp
        '
        Me.lblDenp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDenp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDenp.ForeColor = System.Drawing.Color.Black
        Me.lblDenp.Location = New System.Drawing.Point(324, 132)
        Me.lblDenp.Name = "lblDenp"
        Me.lblDenp.Size = New System.Drawing.Size(84, 22)
        Me.lblDenp.TabIndex = 34
        Me.lblDenp.Text = "伝票番号 :"
        Me.lblDenp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDenp
        '
        Me.txtDenp.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDenp.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDenp.Location = New System.Drawing.Point(408, 132)
        Me.txtDenp.MaxLength = 9
        Me.txtDenp.Name = "txtDenp"
        Me.txtDenp.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtDenp.NnsDecimal = 0
        Me.txtDenp.NnsDefault = "0"
        Me.txtDenp.NnsErrValue = False
        Me.txtDenp.NnsExitCheck = True
        Me.txtDenp.NnsFormat = ""
        Me.txtDenp.NnsMaxByte = 32767
        Me.txtDenp.NnsMaxValue = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtDenp.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtDenp.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txtDenp.NnsMsg = "入力の値が正しくありません"
        Me.txtDenp.NnsNextFocus = True
        Me.txtDenp.NnsOnlyChar = ""
        Me.txtDenp.NnsSelAll = True
        Me.txtDenp.Nnsﾏｲﾅｽ = False
        Me.txtDenp.Size = New System.Drawing.Size(88, 22)
        Me.txtDenp.TabIndex = 8
        Me.txtDenp.Tag = "5"
        Me.txtDenp.Text = "123456789"
        Me.txtDenp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSiire
        '
        Me.txtSiire.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSiire.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSiire.Location = New System.Drawing.Point(116, 132)
        Me.txtSiire.MaxLength = 6
        Me.txtSiire.Name = "txtSiire"
        Me.txtSiire.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtSiire.NnsDecimal = 0
        Me.txtSiire.NnsDefault = "0"
        Me.txtSiire.NnsErrValue = False
        Me.txtSiire.NnsExitCheck = True
        Me.txtSiire.NnsFormat = ""
        Me.txtSiire.NnsMaxByte = 32767
        Me.txtSiire.NnsMaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtSiire.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSiire.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txtSiire.NnsMsg = "入力の値が正しくありません"
        Me.txtSiire.NnsNextFocus = True
        Me.txtSiire.NnsOnlyChar = ""
        Me.txtSiire.NnsSelAll = True
        Me.txtSiire.Nnsﾏｲﾅｽ = False
        Me.txtSiire.Size = New System.Drawing.Size(88, 22)
        Me.txtSiire.TabIndex = 7
        Me.txtSiire.Tag = "5"
        Me.txtSiire.Text = "123456"
        Me.txtSiire.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSiire.Visible = False
        '
        'lblS_Date
        '
        Me.lblS_Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblS_Date.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblS_Date.ForeColor = System.Drawing.Color.Black
        Me.lblS_Date.Location = New System.Drawing.Point(12, 132)
        Me.lblS_Date.Name = "lblS_Date"
        Me.lblS_Date.Size = New System.Drawing.Size(104, 22)
        Me.lblS_Date.TabIndex = 33
        Me.lblS_Date.Text = "仕入先 :"
        Me.lblS_Date.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboTenpo_To
        '
        Me.cboTenpo_To.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cboTenpo_To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTenpo_To.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboTenpo_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboTenpo_To.FormattingEnabled = True
        Me.cboTenpo_To.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboTenpo_To.Location = New System.Drawing.Point(532, 104)
        Me.cboTenpo_To.MaxDropDownItems = 10
        Me.cboTenpo_To.Name = "cboTenpo_To"
        Me.cboTenpo_To.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTenpo_To.Size = New System.Drawing.Size(20, 21)
        Me.cboTenpo_To.TabIndex = 23
        Me.cboTenpo_To.TabStop = False
        Me.cboTenpo_To.Tag = "1"
        '
        'cboTenpo_From
        '
        Me.cboTenpo_From.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cboTenpo_From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTenpo_From.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboTenpo_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboTenpo_From.FormattingEnabled = True
        Me.cboTenpo_From.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboTenpo_From.Location = New System.Drawing.Point(204, 104)
        Me.cboTenpo_From.MaxDropDownItems = 10
        Me.cboTenpo_From.Name = "cboTenpo_From"
        Me.cboTenpo_From.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTenpo_From.Size = New System.Drawing.Size(20, 21)
        Me.cboTenpo_From.TabIndex = 19
        Me.cboTenpo_From.TabStop = False
        Me.cboTenpo_From.Tag = "1"
        '
        'lblTenpoNM_To
        '
        Me.lblTenpoNM_To.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTenpoNM_To.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTenpoNM_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTenpoNM_To.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTenpoNM_To.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTenpoNM_To.Location = New System.Drawing.Point(552, 104)
        Me.lblTenpoNM_To.Name = "lblTenpoNM_To"
        Me.lblTenpoNM_To.Size = New System.Drawing.Size(176, 22)
        Me.lblTenpoNM_To.TabIndex = 24
        Me.lblTenpoNM_To.Text = "12345678901234567890"
        Me.lblTenpoNM_To.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTenpo_To
        '
        Me.txtTenpo_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTenpo_To.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTenpo_To.Location = New System.Drawing.Point(444, 104)
        Me.txtTenpo_To.MaxLength = 5
        Me.txtTenpo_To.Name = "txtTenpo_To"
        Me.txtTenpo_To.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtTenpo_To.NnsDecimal = 0
        Me.txtTenpo_To.NnsDefault = "0"
        Me.txtTenpo_To.NnsErrValue = False
        Me.txtTenpo_To.NnsExitCheck = True
        Me.txtTenpo_To.NnsFormat = ""
        Me.txtTenpo_To.NnsMaxByte = 32767
        Me.txtTenpo_To.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtTenpo_To.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTenpo_To.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txtTenpo_To.NnsMsg = "入力の値が正しくありません"
        Me.txtTenpo_To.NnsNextFocus = False
        Me.txtTenpo_To.NnsOnlyChar = ""
        Me.txtTenpo_To.NnsSelAll = True
        Me.txtTenpo_To.Nnsﾏｲﾅｽ = False
        Me.txtTenpo_To.Size = New System.Drawing.Size(88, 22)
        Me.txtTenpo_To.TabIndex = 6
        Me.txtTenpo_To.Tag = "5"
        Me.txtTenpo_To.Text = "12345"
        Me.txtTenpo_To.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTenpoから
        '
        Me.lblTenpoから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTenpoから.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTenpoから.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTenpoから.Location = New System.Drawing.Point(408, 104)
        Me.lblTenpoから.Name = "lblTenpoから"
        Me.lblTenpoから.Size = New System.Drawing.Size(25, 22)
        Me.lblTenpoから.TabIndex = 21
        Me.lblTenpoから.Text = "～"
        Me.lblTenpoから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTenpoNM_From
        '
        Me.lblTenpoNM_From.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTenpoNM_From.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTenpoNM_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTenpoNM_From.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTenpoNM_From.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTenpoNM_From.Location = New System.Drawing.Point(224, 104)
        Me.lblTenpoNM_From.Name = "lblTenpoNM_From"
        Me.lblTenpoNM_From.Size = New System.Drawing.Size(176, 22)
        Me.lblTenpoNM_From.TabIndex = 20
        Me.lblTenpoNM_From.Text = "12345678901234567890"
        Me.lblTenpoNM_From.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTenpo_From
        '
        Me.txtTenpo_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTenpo_From.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTenpo_From.Location = New System.Drawing.Point(116, 104)
        Me.txtTenpo_From.MaxLength = 5
        Me.txtTenpo_From.Name = "txtTenpo_From"
        Me.txtTenpo_From.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtTenpo_From.NnsDecimal = 0
        Me.txtTenpo_From.NnsDefault = "0"
        Me.txtTenpo_From.NnsErrValue = False
        Me.txtTenpo_From.NnsExitCheck = True
        Me.txtTenpo_From.NnsFormat = ""
        Me.txtTenpo_From.NnsMaxByte = 32767
        Me.txtTenpo_From.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtTenpo_From.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTenpo_From.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txtTenpo_From.NnsMsg = "入力の値が正しくありません"
        Me.txtTenpo_From.NnsNextFocus = True
        Me.txtTenpo_From.NnsOnlyChar = ""
        Me.txtTenpo_From.NnsSelAll = True
        Me.txtTenpo_From.Nnsﾏｲﾅｽ = False
        Me.txtTenpo_From.Size = New System.Drawing.Size(88, 22)
        Me.txtTenpo_From.TabIndex = 5
        Me.txtTenpo_From.Tag = "5"
        Me.txtTenpo_From.Text = "12345"
        Me.txtTenpo_From.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTenpo
        '
        Me.lblTenpo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTenpo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTenpo.ForeColor = System.Drawing.Color.Black
        Me.lblTenpo.Location = New System.Drawing.Point(12, 104)
        Me.lblTenpo.Name = "lblTenpo"
        Me.lblTenpo.Size = New System.Drawing.Size(104, 22)
        Me.lblTenpo.TabIndex = 17
        Me.lblTenpo.Text = "店　舗 :"
        Me.lblTenpo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDelPrint
        '
        Me.chkDelPrint.AutoSize = True
        Me.chkDelPrint.ForeColor = System.Drawing.Color.Blue
        Me.chkDelPrint.Location = New System.Drawing.Point(536, 80)
        Me.chkDelPrint.Name = "chkDelPrint"
        Me.chkDelPrint.Size = New System.Drawing.Size(247, 19)
        Me.chkDelPrint.TabIndex = 16
        Me.chkDelPrint.Text = "発行済（ 削除済 ）データを検索対象"
        Me.chkDelPrint.UseVisualStyleBackColor = True
        '
        'cboSiire_From
        '
        Me.cboSiire_From.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cboSiire_From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSiire_From.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboSiire_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboSiire_From.FormattingEnabled = True
        Me.cboSiire_From.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboSiire_From.Location = New System.Drawing.Point(204, 48)
        Me.cboSiire_From.MaxDropDownItems = 10
        Me.cboSiire_From.Name = "cboSiire_From"
        Me.cboSiire_From.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSiire_From.Size = New System.Drawing.Size(20, 21)
        Me.cboSiire_From.TabIndex = 8
        Me.cboSiire_From.TabStop = False
        Me.cboSiire_From.Tag = "1"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Location = New System.Drawing.Point(228, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(269, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "移動の場合、 「レイアウト」は検索条件外となります"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboData
        '
        Me.cboData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboData.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboData.FormattingEnabled = True
        Me.cboData.Items.AddRange(New Object() {"  発　注", "　仕　入", "　移　動", "  売　変"})
        Me.cboData.Location = New System.Drawing.Point(116, 76)
        Me.cboData.Name = "cboData"
        Me.cboData.Size = New System.Drawing.Size(108, 23)
        Me.cboData.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(12, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 22)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "データ種別 :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnComplete
        '
        Me.btnComplete.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnComplete.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnComplete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnComplete.Location = New System.Drawing.Point(932, 216)
        Me.btnComplete.Name = "btnComplete"
        Me.btnComplete.Size = New System.Drawing.Size(48, 20)
        Me.btnComplete.TabIndex = 511
        Me.btnComplete.Text = "完了"
        Me.btnComplete.UseVisualStyleBackColor = False
        '
        'btnDownLoadProg
        '
        Me.btnDownLoadProg.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnDownLoadProg.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDownLoadProg.ForeColor = System.Drawing.Color.Blue
        Me.btnDownLoadProg.Location = New System.Drawing.Point(896, 96)
        Me.btnDownLoadProg.Name = "btnDownLoadProg"
        Me.btnDownLoadProg.Size = New System.Drawing.Size(112, 20)
        Me.btnDownLoadProg.TabIndex = 514
        Me.btnDownLoadProg.TabStop = False
        Me.btnDownLoadProg.Text = "印刷アプリの更新"
        Me.btnDownLoadProg.UseVisualStyleBackColor = False
        Me.btnDownLoadProg.Visible = False
        '
        'TagPrintForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ControlBox = False
        Me.Controls.Add(Me.btnDownLoadProg)
        Me.Controls.Add(Me.btnComplete)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl選択件数)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl抽出件数)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cntPanel1)
        Me.Controls.Add(Me.dgvTAG)
        Me.Controls.Add(Me.lbl処理区分)
        Me.Controls.Add(Me.CntHP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "frmH0310YA"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "F0310YA ラベル印刷"
        Me.ClientSize = New System.Drawing.Size(1011, 711)
        CType(Me.dgvTAG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cntPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
