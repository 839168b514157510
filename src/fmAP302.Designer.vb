Partial Class fmAP302
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmAP302))
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblProgID = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.TabPage = New C1.Win.C1Command.C1DockingTab()
        Me.pag1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.cmdLoadTimeSet = New System.Windows.Forms.Button()
        Me.cmdTimeRptS = New System.Windows.Forms.Button()
        Me.cmdPrintD = New System.Windows.Forms.Button()
        Me.cmdPrintT88BySeat = New System.Windows.Forms.Button()
        Me.cmdPrintBySeat = New System.Windows.Forms.Button()
        Me.cmdTakeOutRpt = New System.Windows.Forms.Button()
        Me.cmdPrintOrder = New System.Windows.Forms.Button()
        Me.cmdPrintTM88 = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.chkNetSales = New System.Windows.Forms.CheckBox()
        Me.chkCountCheck = New System.Windows.Forms.CheckBox()
        Me.cmdRight = New System.Windows.Forms.Button()
        Me.cmdLeft = New System.Windows.Forms.Button()
        Me.txtDateE = New System.Windows.Forms.TextBox()
        Me.txtDateB = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fg0 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.pag2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.chkDispCustPrice = New System.Windows.Forms.CheckBox()
        Me.chkCalcSum = New System.Windows.Forms.CheckBox()
        Me.cmdQryDay = New System.Windows.Forms.Button()
        Me.cmdPrintDay1 = New System.Windows.Forms.Button()
        Me.fgDayRpt = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.fgDayRpt2 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.pag3 = New C1.Win.C1Command.C1DockingTabPage()
        Me.cmdPrintRptJ = New System.Windows.Forms.Button()
        Me.cmdPrintRptI = New System.Windows.Forms.Button()
        Me.cmdPrintRptH = New System.Windows.Forms.Button()
        Me.cmdPrintRptG = New System.Windows.Forms.Button()
        Me.cmdPrintRptF = New System.Windows.Forms.Button()
        Me.cmdItemTime = New System.Windows.Forms.Button()
        Me.cmd4WeekRpt = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pag4 = New C1.Win.C1Command.C1DockingTabPage()
        Me.fgCheck = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.fgTmp = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.fg6 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.cmdItemTimeRpt = New System.Windows.Forms.Button()
        Me.Pag5 = New C1.Win.C1Command.C1DockingTabPage()
        Me.cmdPrint_Day = New System.Windows.Forms.Button()
        Me.cmdRight_Day = New System.Windows.Forms.Button()
        Me.cmdLeft_Day = New System.Windows.Forms.Button()
        Me.txtDate = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.C1SizerLight1 = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlBottom.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        CType(Me.TabPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage.SuspendLayout()
        Me.pag1.SuspendLayout()
        CType(Me.fg0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pag2.SuspendLayout()
        CType(Me.fgDayRpt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgDayRpt2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pag3.SuspendLayout()
        Me.pag4.SuspendLayout()
        CType(Me.fgCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgTmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fg6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pag5.SuspendLayout()
        CType(Me.C1SizerLight1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.pnlBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottom.Controls.Add(Me.lblMsg)
        Me.pnlBottom.Controls.Add(Me.lblMode)
        Me.pnlBottom.Controls.Add(Me.cmdExit)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 529)
        Me.pnlBottom.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(792, 41)
        Me.pnlBottom.TabIndex = 1
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMsg.Font = New System.Drawing.Font("新細明體", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblMsg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMsg.Location = New System.Drawing.Point(200, 3)
        Me.lblMsg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(400, 35)
        Me.lblMsg.TabIndex = 12
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMode
        '
        Me.lblMode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMode.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.Location = New System.Drawing.Point(9, 9)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(146, 26)
        Me.lblMode.TabIndex = 11
        Me.lblMode.Text = "lblMode"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(680, 1)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(108, 35)
        Me.cmdExit.TabIndex = 10
        Me.cmdExit.Text = "結束"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.pnlTop.Controls.Add(Me.lblDate)
        Me.pnlTop.Controls.Add(Me.lblProgID)
        Me.pnlTop.Controls.Add(Me.lblTitle)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(792, 40)
        Me.pnlTop.TabIndex = 2
        '
        'lblDate
        '
        Me.lblDate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblDate.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(643, 6)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(146, 26)
        Me.lblDate.TabIndex = 2
        Me.lblDate.Text = "2014-09-11"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblProgID
        '
        Me.lblProgID.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblProgID.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgID.Location = New System.Drawing.Point(12, 9)
        Me.lblProgID.Name = "lblProgID"
        Me.lblProgID.Size = New System.Drawing.Size(110, 26)
        Me.lblProgID.TabIndex = 1
        Me.lblProgID.Text = "AP302"
        Me.lblProgID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle
        '
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitle.Font = New System.Drawing.Font("新細明體", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(250, 1)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(300, 35)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "時段分析表"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlMain.Controls.Add(Me.TabPage)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 40)
        Me.pnlMain.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(792, 530)
        Me.pnlMain.TabIndex = 3
        '
        'TabPage
        '
        Me.TabPage.Controls.Add(Me.pag1)
        Me.TabPage.Controls.Add(Me.pag2)
        Me.TabPage.Controls.Add(Me.pag3)
        Me.TabPage.Controls.Add(Me.pag4)
        Me.TabPage.Controls.Add(Me.Pag5)
        Me.TabPage.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TabPage.ItemSize = New System.Drawing.Size(150, 36)
        Me.TabPage.Location = New System.Drawing.Point(2, 2)
        Me.TabPage.Name = "TabPage"
        Me.TabPage.SelectedIndex = 4
        Me.TabPage.Size = New System.Drawing.Size(787, 489)
        Me.TabPage.TabIndex = 3
        Me.TabPage.TabsSpacing = 1
        Me.TabPage.TabStyle = C1.Win.C1Command.TabStyleEnum.Custom
        Me.TabPage.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Black
        '
        'pag1
        '
        Me.pag1.CaptionText = "TabPage1"
        Me.pag1.Controls.Add(Me.cmdLoadTimeSet)
        Me.pag1.Controls.Add(Me.cmdTimeRptS)
        Me.pag1.Controls.Add(Me.cmdPrintD)
        Me.pag1.Controls.Add(Me.cmdPrintT88BySeat)
        Me.pag1.Controls.Add(Me.cmdPrintBySeat)
        Me.pag1.Controls.Add(Me.cmdTakeOutRpt)
        Me.pag1.Controls.Add(Me.cmdPrintOrder)
        Me.pag1.Controls.Add(Me.cmdPrintTM88)
        Me.pag1.Controls.Add(Me.cmdPrint)
        Me.pag1.Controls.Add(Me.chkNetSales)
        Me.pag1.Controls.Add(Me.chkCountCheck)
        Me.pag1.Controls.Add(Me.cmdRight)
        Me.pag1.Controls.Add(Me.cmdLeft)
        Me.pag1.Controls.Add(Me.txtDateE)
        Me.pag1.Controls.Add(Me.txtDateB)
        Me.pag1.Controls.Add(Me.Label2)
        Me.pag1.Controls.Add(Me.Label1)
        Me.pag1.Controls.Add(Me.fg0)
        Me.pag1.Location = New System.Drawing.Point(1, 39)
        Me.pag1.Name = "pag1"
        Me.pag1.Size = New System.Drawing.Size(785, 449)
        Me.pag1.TabIndex = 0
        Me.pag1.Text = "時段設定"
        Me.pag1.Visible = False
        '
        'cmdLoadTimeSet
        '
        Me.cmdLoadTimeSet.Font = New System.Drawing.Font("新細明體", 11.25!)
        Me.cmdLoadTimeSet.Location = New System.Drawing.Point(415, 380)
        Me.cmdLoadTimeSet.Name = "cmdLoadTimeSet"
        Me.cmdLoadTimeSet.Size = New System.Drawing.Size(144, 48)
        Me.cmdLoadTimeSet.TabIndex = 55
        Me.cmdLoadTimeSet.Text = "載入特殊時段設定"
        Me.cmdLoadTimeSet.UseVisualStyleBackColor = True
        Me.cmdLoadTimeSet.Visible = False
        '
        'cmdTimeRptS
        '
        Me.cmdTimeRptS.Font = New System.Drawing.Font("新細明體", 11.25!)
        Me.cmdTimeRptS.Location = New System.Drawing.Point(247, 380)
        Me.cmdTimeRptS.Name = "cmdTimeRptS"
        Me.cmdTimeRptS.Size = New System.Drawing.Size(144, 48)
        Me.cmdTimeRptS.TabIndex = 54
        Me.cmdTimeRptS.Text = "單一時段分析表"
        Me.cmdTimeRptS.UseVisualStyleBackColor = True
        Me.cmdTimeRptS.Visible = False
        '
        'cmdPrintD
        '
        Me.cmdPrintD.BackColor = System.Drawing.Color.DarkGray
        Me.cmdPrintD.Font = New System.Drawing.Font("新細明體", 11.25!)
        Me.cmdPrintD.Location = New System.Drawing.Point(603, 379)
        Me.cmdPrintD.Name = "cmdPrintD"
        Me.cmdPrintD.Size = New System.Drawing.Size(144, 48)
        Me.cmdPrintD.TabIndex = 53
        Me.cmdPrintD.Text = "平假日時段分析表(D)"
        Me.cmdPrintD.UseVisualStyleBackColor = False
        Me.cmdPrintD.Visible = False
        '
        'cmdPrintT88BySeat
        '
        Me.cmdPrintT88BySeat.BackColor = System.Drawing.Color.DarkGray
        Me.cmdPrintT88BySeat.Font = New System.Drawing.Font("新細明體", 11.25!)
        Me.cmdPrintT88BySeat.Location = New System.Drawing.Point(603, 331)
        Me.cmdPrintT88BySeat.Name = "cmdPrintT88BySeat"
        Me.cmdPrintT88BySeat.Size = New System.Drawing.Size(144, 48)
        Me.cmdPrintT88BySeat.TabIndex = 52
        Me.cmdPrintT88BySeat.Text = "TM88入座分析表"
        Me.cmdPrintT88BySeat.UseVisualStyleBackColor = False
        Me.cmdPrintT88BySeat.Visible = False
        '
        'cmdPrintBySeat
        '
        Me.cmdPrintBySeat.BackColor = System.Drawing.Color.DarkGray
        Me.cmdPrintBySeat.Font = New System.Drawing.Font("新細明體", 11.25!)
        Me.cmdPrintBySeat.Location = New System.Drawing.Point(603, 283)
        Me.cmdPrintBySeat.Name = "cmdPrintBySeat"
        Me.cmdPrintBySeat.Size = New System.Drawing.Size(144, 48)
        Me.cmdPrintBySeat.TabIndex = 51
        Me.cmdPrintBySeat.Text = "入座時段分析表(C)"
        Me.cmdPrintBySeat.UseVisualStyleBackColor = False
        Me.cmdPrintBySeat.Visible = False
        '
        'cmdTakeOutRpt
        '
        Me.cmdTakeOutRpt.BackColor = System.Drawing.Color.DarkGray
        Me.cmdTakeOutRpt.Font = New System.Drawing.Font("新細明體", 11.25!)
        Me.cmdTakeOutRpt.Location = New System.Drawing.Point(603, 235)
        Me.cmdTakeOutRpt.Name = "cmdTakeOutRpt"
        Me.cmdTakeOutRpt.Size = New System.Drawing.Size(144, 48)
        Me.cmdTakeOutRpt.TabIndex = 50
        Me.cmdTakeOutRpt.Text = "外帶時段分析表(B)"
        Me.cmdTakeOutRpt.UseVisualStyleBackColor = False
        Me.cmdTakeOutRpt.Visible = False
        '
        'cmdPrintOrder
        '
        Me.cmdPrintOrder.BackColor = System.Drawing.Color.DarkGray
        Me.cmdPrintOrder.Font = New System.Drawing.Font("新細明體", 11.25!)
        Me.cmdPrintOrder.Location = New System.Drawing.Point(603, 187)
        Me.cmdPrintOrder.Name = "cmdPrintOrder"
        Me.cmdPrintOrder.Size = New System.Drawing.Size(144, 48)
        Me.cmdPrintOrder.TabIndex = 49
        Me.cmdPrintOrder.Text = "點單時段分析表(A)"
        Me.cmdPrintOrder.UseVisualStyleBackColor = False
        Me.cmdPrintOrder.Visible = False
        '
        'cmdPrintTM88
        '
        Me.cmdPrintTM88.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdPrintTM88.Font = New System.Drawing.Font("新細明體", 11.25!)
        Me.cmdPrintTM88.Location = New System.Drawing.Point(603, 139)
        Me.cmdPrintTM88.Name = "cmdPrintTM88"
        Me.cmdPrintTM88.Size = New System.Drawing.Size(144, 48)
        Me.cmdPrintTM88.TabIndex = 48
        Me.cmdPrintTM88.Text = "週時段分析表(8cm)"
        Me.cmdPrintTM88.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdPrint.Font = New System.Drawing.Font("新細明體", 11.25!)
        Me.cmdPrint.Location = New System.Drawing.Point(603, 77)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(144, 48)
        Me.cmdPrint.TabIndex = 47
        Me.cmdPrint.Text = "週時段分析表(A4)"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'chkNetSales
        '
        Me.chkNetSales.AutoSize = True
        Me.chkNetSales.Font = New System.Drawing.Font("新細明體", 12.5!)
        Me.chkNetSales.Location = New System.Drawing.Point(418, 75)
        Me.chkNetSales.Name = "chkNetSales"
        Me.chkNetSales.Size = New System.Drawing.Size(129, 21)
        Me.chkNetSales.TabIndex = 46
        Me.chkNetSales.Text = "統計營業淨額"
        Me.chkNetSales.UseVisualStyleBackColor = True
        Me.chkNetSales.Visible = False
        '
        'chkCountCheck
        '
        Me.chkCountCheck.AutoSize = True
        Me.chkCountCheck.Font = New System.Drawing.Font("新細明體", 12.5!)
        Me.chkCountCheck.Location = New System.Drawing.Point(624, 51)
        Me.chkCountCheck.Name = "chkCountCheck"
        Me.chkCountCheck.Size = New System.Drawing.Size(95, 21)
        Me.chkCountCheck.TabIndex = 45
        Me.chkCountCheck.Text = "統計單數"
        Me.chkCountCheck.UseVisualStyleBackColor = True
        '
        'cmdRight
        '
        Me.cmdRight.Image = CType(resources.GetObject("cmdRight.Image"), System.Drawing.Image)
        Me.cmdRight.Location = New System.Drawing.Point(348, 41)
        Me.cmdRight.Name = "cmdRight"
        Me.cmdRight.Size = New System.Drawing.Size(38, 37)
        Me.cmdRight.TabIndex = 44
        Me.cmdRight.UseVisualStyleBackColor = True
        '
        'cmdLeft
        '
        Me.cmdLeft.Image = CType(resources.GetObject("cmdLeft.Image"), System.Drawing.Image)
        Me.cmdLeft.Location = New System.Drawing.Point(128, 40)
        Me.cmdLeft.Name = "cmdLeft"
        Me.cmdLeft.Size = New System.Drawing.Size(38, 37)
        Me.cmdLeft.TabIndex = 43
        Me.cmdLeft.UseVisualStyleBackColor = True
        '
        'txtDateE
        '
        Me.txtDateE.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDateE.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.txtDateE.Location = New System.Drawing.Point(272, 13)
        Me.txtDateE.Name = "txtDateE"
        Me.txtDateE.ReadOnly = True
        Me.txtDateE.Size = New System.Drawing.Size(114, 27)
        Me.txtDateE.TabIndex = 42
        Me.txtDateE.Text = "105/3/7"
        Me.txtDateE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDateB
        '
        Me.txtDateB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDateB.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.txtDateB.Location = New System.Drawing.Point(128, 13)
        Me.txtDateB.Name = "txtDateB"
        Me.txtDateB.ReadOnly = True
        Me.txtDateB.Size = New System.Drawing.Size(114, 27)
        Me.txtDateB.TabIndex = 41
        Me.txtDateB.Text = "105/3/7"
        Me.txtDateB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("新細明體", 12.5!)
        Me.Label2.Location = New System.Drawing.Point(241, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 19)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "-至-"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("新細明體", 12.5!)
        Me.Label1.Location = New System.Drawing.Point(51, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 19)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "統計日期:"
        '
        'fg0
        '
        Me.fg0.ColumnInfo = "10,0,0,0,0,130,Columns:"
        Me.fg0.ExtendLastCol = True
        Me.fg0.FixedCols = 0
        Me.fg0.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fg0.Location = New System.Drawing.Point(38, 102)
        Me.fg0.Name = "fg0"
        Me.fg0.NodeClosedPicture = Nothing
        Me.fg0.NodeOpenPicture = Nothing
        Me.fg0.OutlineCol = -1
        Me.fg0.RowHeightMin = 30
        Me.fg0.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fg0.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.fg0.Size = New System.Drawing.Size(521, 270)
        Me.fg0.StyleInfo = resources.GetString("fg0.StyleInfo")
        Me.fg0.TabIndex = 38
        Me.fg0.TreeColor = System.Drawing.Color.DarkGray
        Me.fg0.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Blue
        '
        'pag2
        '
        Me.pag2.Controls.Add(Me.chkDispCustPrice)
        Me.pag2.Controls.Add(Me.chkCalcSum)
        Me.pag2.Controls.Add(Me.cmdQryDay)
        Me.pag2.Controls.Add(Me.cmdPrintDay1)
        Me.pag2.Controls.Add(Me.fgDayRpt)
        Me.pag2.Controls.Add(Me.fgDayRpt2)
        Me.pag2.Location = New System.Drawing.Point(1, 39)
        Me.pag2.Name = "pag2"
        Me.pag2.Size = New System.Drawing.Size(785, 449)
        Me.pag2.TabIndex = 1
        Me.pag2.Text = "5日時段查詢"
        '
        'chkDispCustPrice
        '
        Me.chkDispCustPrice.AutoSize = True
        Me.chkDispCustPrice.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.chkDispCustPrice.Location = New System.Drawing.Point(639, 12)
        Me.chkDispCustPrice.Name = "chkDispCustPrice"
        Me.chkDispCustPrice.Size = New System.Drawing.Size(107, 20)
        Me.chkDispCustPrice.TabIndex = 30
        Me.chkDispCustPrice.Text = "顯示客單價"
        Me.chkDispCustPrice.UseVisualStyleBackColor = True
        '
        'chkCalcSum
        '
        Me.chkCalcSum.AutoSize = True
        Me.chkCalcSum.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.chkCalcSum.Location = New System.Drawing.Point(401, 12)
        Me.chkCalcSum.Name = "chkCalcSum"
        Me.chkCalcSum.Size = New System.Drawing.Size(91, 20)
        Me.chkCalcSum.TabIndex = 29
        Me.chkCalcSum.Text = "累計業績"
        Me.chkCalcSum.UseVisualStyleBackColor = True
        Me.chkCalcSum.Visible = False
        '
        'cmdQryDay
        '
        Me.cmdQryDay.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdQryDay.Font = New System.Drawing.Font("新細明體", 12.5!)
        Me.cmdQryDay.Location = New System.Drawing.Point(507, 3)
        Me.cmdQryDay.Name = "cmdQryDay"
        Me.cmdQryDay.Size = New System.Drawing.Size(126, 39)
        Me.cmdQryDay.TabIndex = 28
        Me.cmdQryDay.Text = "5日營業分析"
        Me.cmdQryDay.UseVisualStyleBackColor = False
        '
        'cmdPrintDay1
        '
        Me.cmdPrintDay1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdPrintDay1.Font = New System.Drawing.Font("新細明體", 12.5!)
        Me.cmdPrintDay1.Location = New System.Drawing.Point(35, 3)
        Me.cmdPrintDay1.Name = "cmdPrintDay1"
        Me.cmdPrintDay1.Size = New System.Drawing.Size(93, 40)
        Me.cmdPrintDay1.TabIndex = 27
        Me.cmdPrintDay1.Text = "列印"
        Me.cmdPrintDay1.UseVisualStyleBackColor = False
        '
        'fgDayRpt
        '
        Me.fgDayRpt.ColumnInfo = "10,0,0,0,0,130,Columns:"
        Me.fgDayRpt.FixedCols = 0
        Me.fgDayRpt.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgDayRpt.Location = New System.Drawing.Point(6, 43)
        Me.fgDayRpt.Name = "fgDayRpt"
        Me.fgDayRpt.NodeClosedPicture = Nothing
        Me.fgDayRpt.NodeOpenPicture = Nothing
        Me.fgDayRpt.OutlineCol = -1
        Me.fgDayRpt.RowHeightMin = 30
        Me.fgDayRpt.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fgDayRpt.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.fgDayRpt.Size = New System.Drawing.Size(772, 394)
        Me.fgDayRpt.StyleInfo = resources.GetString("fgDayRpt.StyleInfo")
        Me.fgDayRpt.TabIndex = 26
        Me.fgDayRpt.TreeColor = System.Drawing.Color.DarkGray
        Me.fgDayRpt.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Blue
        '
        'fgDayRpt2
        '
        Me.fgDayRpt2.ColumnInfo = "10,0,0,0,0,130,Columns:"
        Me.fgDayRpt2.FixedCols = 0
        Me.fgDayRpt2.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgDayRpt2.Location = New System.Drawing.Point(6, 23)
        Me.fgDayRpt2.Name = "fgDayRpt2"
        Me.fgDayRpt2.NodeClosedPicture = Nothing
        Me.fgDayRpt2.NodeOpenPicture = Nothing
        Me.fgDayRpt2.OutlineCol = -1
        Me.fgDayRpt2.RowHeightMin = 30
        Me.fgDayRpt2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fgDayRpt2.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.fgDayRpt2.Size = New System.Drawing.Size(772, 394)
        Me.fgDayRpt2.StyleInfo = resources.GetString("fgDayRpt2.StyleInfo")
        Me.fgDayRpt2.TabIndex = 31
        Me.fgDayRpt2.TreeColor = System.Drawing.Color.DarkGray
        Me.fgDayRpt2.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Blue
        '
        'pag3
        '
        Me.pag3.Controls.Add(Me.cmdPrintRptJ)
        Me.pag3.Controls.Add(Me.cmdPrintRptI)
        Me.pag3.Controls.Add(Me.cmdPrintRptH)
        Me.pag3.Controls.Add(Me.cmdPrintRptG)
        Me.pag3.Controls.Add(Me.cmdPrintRptF)
        Me.pag3.Controls.Add(Me.cmdItemTime)
        Me.pag3.Controls.Add(Me.cmd4WeekRpt)
        Me.pag3.Controls.Add(Me.TextBox2)
        Me.pag3.Controls.Add(Me.TextBox1)
        Me.pag3.Controls.Add(Me.Label4)
        Me.pag3.Controls.Add(Me.Label3)
        Me.pag3.Location = New System.Drawing.Point(1, 39)
        Me.pag3.Name = "pag3"
        Me.pag3.Size = New System.Drawing.Size(785, 449)
        Me.pag3.TabIndex = 2
        Me.pag3.Text = "單品部門分析"
        '
        'cmdPrintRptJ
        '
        Me.cmdPrintRptJ.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdPrintRptJ.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.cmdPrintRptJ.Location = New System.Drawing.Point(344, 352)
        Me.cmdPrintRptJ.Name = "cmdPrintRptJ"
        Me.cmdPrintRptJ.Size = New System.Drawing.Size(136, 54)
        Me.cmdPrintRptJ.TabIndex = 21
        Me.cmdPrintRptJ.Text = "桌號類別點單時段統計表(J)"
        Me.cmdPrintRptJ.UseVisualStyleBackColor = False
        '
        'cmdPrintRptI
        '
        Me.cmdPrintRptI.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdPrintRptI.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.cmdPrintRptI.Location = New System.Drawing.Point(204, 352)
        Me.cmdPrintRptI.Name = "cmdPrintRptI"
        Me.cmdPrintRptI.Size = New System.Drawing.Size(136, 54)
        Me.cmdPrintRptI.TabIndex = 20
        Me.cmdPrintRptI.Text = "桌號類別時段統計表(I)"
        Me.cmdPrintRptI.UseVisualStyleBackColor = False
        '
        'cmdPrintRptH
        '
        Me.cmdPrintRptH.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdPrintRptH.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.cmdPrintRptH.Location = New System.Drawing.Point(204, 292)
        Me.cmdPrintRptH.Name = "cmdPrintRptH"
        Me.cmdPrintRptH.Size = New System.Drawing.Size(136, 54)
        Me.cmdPrintRptH.TabIndex = 19
        Me.cmdPrintRptH.Text = "類別時段統計表(H)"
        Me.cmdPrintRptH.UseVisualStyleBackColor = False
        '
        'cmdPrintRptG
        '
        Me.cmdPrintRptG.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdPrintRptG.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.cmdPrintRptG.Location = New System.Drawing.Point(204, 232)
        Me.cmdPrintRptG.Name = "cmdPrintRptG"
        Me.cmdPrintRptG.Size = New System.Drawing.Size(136, 54)
        Me.cmdPrintRptG.TabIndex = 18
        Me.cmdPrintRptG.Text = "部門時段統計表(G)"
        Me.cmdPrintRptG.UseVisualStyleBackColor = False
        '
        'cmdPrintRptF
        '
        Me.cmdPrintRptF.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdPrintRptF.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.cmdPrintRptF.Location = New System.Drawing.Point(204, 172)
        Me.cmdPrintRptF.Name = "cmdPrintRptF"
        Me.cmdPrintRptF.Size = New System.Drawing.Size(136, 54)
        Me.cmdPrintRptF.TabIndex = 17
        Me.cmdPrintRptF.Text = "單品時段統計表(F)"
        Me.cmdPrintRptF.UseVisualStyleBackColor = False
        '
        'cmdItemTime
        '
        Me.cmdItemTime.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.cmdItemTime.Location = New System.Drawing.Point(486, 89)
        Me.cmdItemTime.Name = "cmdItemTime"
        Me.cmdItemTime.Size = New System.Drawing.Size(136, 54)
        Me.cmdItemTime.TabIndex = 16
        Me.cmdItemTime.Text = "時段單品明細統計表(E)"
        Me.cmdItemTime.UseVisualStyleBackColor = True
        '
        'cmd4WeekRpt
        '
        Me.cmd4WeekRpt.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.cmd4WeekRpt.Location = New System.Drawing.Point(344, 89)
        Me.cmd4WeekRpt.Name = "cmd4WeekRpt"
        Me.cmd4WeekRpt.Size = New System.Drawing.Size(136, 54)
        Me.cmd4WeekRpt.TabIndex = 15
        Me.cmd4WeekRpt.Text = "單品5日分析"
        Me.cmd4WeekRpt.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox2.Font = New System.Drawing.Font("新細明體", 12.5!)
        Me.TextBox2.Location = New System.Drawing.Point(365, 34)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(85, 27)
        Me.TextBox2.TabIndex = 14
        Me.TextBox2.Text = "105/3/7"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox1.Font = New System.Drawing.Font("新細明體", 12.5!)
        Me.TextBox1.Location = New System.Drawing.Point(245, 34)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(85, 27)
        Me.TextBox1.TabIndex = 13
        Me.TextBox1.Text = "105/3/7"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("新細明體", 12.5!)
        Me.Label4.Location = New System.Drawing.Point(330, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 17)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "-至-"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("新細明體", 12.5!)
        Me.Label3.Location = New System.Drawing.Point(162, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 18)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "分析時段:"
        '
        'pag4
        '
        Me.pag4.Controls.Add(Me.fgCheck)
        Me.pag4.Controls.Add(Me.fgTmp)
        Me.pag4.Controls.Add(Me.fgList)
        Me.pag4.Controls.Add(Me.fg6)
        Me.pag4.Controls.Add(Me.cmdItemTimeRpt)
        Me.pag4.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.pag4.Location = New System.Drawing.Point(1, 39)
        Me.pag4.Name = "pag4"
        Me.pag4.Size = New System.Drawing.Size(785, 449)
        Me.pag4.TabIndex = 3
        Me.pag4.Text = "月統計"
        '
        'fgCheck
        '
        Me.fgCheck.ColumnInfo = "10,0,0,0,0,145,Columns:"
        Me.fgCheck.ExtendLastCol = True
        Me.fgCheck.FixedCols = 0
        Me.fgCheck.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgCheck.Location = New System.Drawing.Point(629, 123)
        Me.fgCheck.Name = "fgCheck"
        Me.fgCheck.NodeClosedPicture = Nothing
        Me.fgCheck.NodeOpenPicture = Nothing
        Me.fgCheck.OutlineCol = -1
        Me.fgCheck.RowHeightMin = 30
        Me.fgCheck.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fgCheck.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.fgCheck.Size = New System.Drawing.Size(102, 102)
        Me.fgCheck.StyleInfo = resources.GetString("fgCheck.StyleInfo")
        Me.fgCheck.TabIndex = 30
        Me.fgCheck.TreeColor = System.Drawing.Color.DarkGray
        Me.fgCheck.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Blue
        '
        'fgTmp
        '
        Me.fgTmp.ColumnInfo = "10,0,0,0,0,145,Columns:"
        Me.fgTmp.ExtendLastCol = True
        Me.fgTmp.FixedCols = 0
        Me.fgTmp.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgTmp.Location = New System.Drawing.Point(554, 246)
        Me.fgTmp.Name = "fgTmp"
        Me.fgTmp.NodeClosedPicture = Nothing
        Me.fgTmp.NodeOpenPicture = Nothing
        Me.fgTmp.OutlineCol = -1
        Me.fgTmp.RowHeightMin = 30
        Me.fgTmp.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fgTmp.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.fgTmp.Size = New System.Drawing.Size(207, 189)
        Me.fgTmp.StyleInfo = resources.GetString("fgTmp.StyleInfo")
        Me.fgTmp.TabIndex = 29
        Me.fgTmp.TreeColor = System.Drawing.Color.DarkGray
        Me.fgTmp.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Blue
        '
        'fgList
        '
        Me.fgList.ColumnInfo = "10,0,0,0,0,145,Columns:"
        Me.fgList.ExtendLastCol = True
        Me.fgList.FixedCols = 0
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgList.Location = New System.Drawing.Point(322, 246)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.RowHeightMin = 30
        Me.fgList.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fgList.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.fgList.Size = New System.Drawing.Size(207, 189)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabIndex = 28
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Blue
        '
        'fg6
        '
        Me.fg6.ColumnInfo = "10,0,0,0,0,145,Columns:"
        Me.fg6.ExtendLastCol = True
        Me.fg6.FixedCols = 0
        Me.fg6.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fg6.Location = New System.Drawing.Point(24, 5)
        Me.fg6.Name = "fg6"
        Me.fg6.NodeClosedPicture = Nothing
        Me.fg6.NodeOpenPicture = Nothing
        Me.fg6.OutlineCol = -1
        Me.fg6.RowHeightMin = 30
        Me.fg6.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fg6.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.fg6.Size = New System.Drawing.Size(355, 231)
        Me.fg6.StyleInfo = resources.GetString("fg6.StyleInfo")
        Me.fg6.TabIndex = 27
        Me.fg6.TreeColor = System.Drawing.Color.DarkGray
        Me.fg6.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Blue
        '
        'cmdItemTimeRpt
        '
        Me.cmdItemTimeRpt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdItemTimeRpt.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.cmdItemTimeRpt.Location = New System.Drawing.Point(539, 54)
        Me.cmdItemTimeRpt.Name = "cmdItemTimeRpt"
        Me.cmdItemTimeRpt.Size = New System.Drawing.Size(136, 54)
        Me.cmdItemTimeRpt.TabIndex = 26
        Me.cmdItemTimeRpt.Text = " 單品時段分析"
        Me.cmdItemTimeRpt.UseVisualStyleBackColor = False
        '
        'Pag5
        '
        Me.Pag5.Controls.Add(Me.cmdPrint_Day)
        Me.Pag5.Controls.Add(Me.cmdRight_Day)
        Me.Pag5.Controls.Add(Me.cmdLeft_Day)
        Me.Pag5.Controls.Add(Me.txtDate)
        Me.Pag5.Controls.Add(Me.Label5)
        Me.Pag5.Location = New System.Drawing.Point(1, 39)
        Me.Pag5.Name = "Pag5"
        Me.Pag5.Size = New System.Drawing.Size(785, 449)
        Me.Pag5.TabIndex = 4
        Me.Pag5.Text = "日統計"
        '
        'cmdPrint_Day
        '
        Me.cmdPrint_Day.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdPrint_Day.Font = New System.Drawing.Font("新細明體", 11.25!)
        Me.cmdPrint_Day.Location = New System.Drawing.Point(65, 157)
        Me.cmdPrint_Day.Name = "cmdPrint_Day"
        Me.cmdPrint_Day.Size = New System.Drawing.Size(144, 48)
        Me.cmdPrint_Day.TabIndex = 57
        Me.cmdPrint_Day.Text = "單日時段分析表(A4)"
        Me.cmdPrint_Day.UseVisualStyleBackColor = False
        '
        'cmdRight_Day
        '
        Me.cmdRight_Day.Image = CType(resources.GetObject("cmdRight_Day.Image"), System.Drawing.Image)
        Me.cmdRight_Day.Location = New System.Drawing.Point(247, 58)
        Me.cmdRight_Day.Name = "cmdRight_Day"
        Me.cmdRight_Day.Size = New System.Drawing.Size(38, 37)
        Me.cmdRight_Day.TabIndex = 46
        Me.cmdRight_Day.UseVisualStyleBackColor = True
        '
        'cmdLeft_Day
        '
        Me.cmdLeft_Day.Image = CType(resources.GetObject("cmdLeft_Day.Image"), System.Drawing.Image)
        Me.cmdLeft_Day.Location = New System.Drawing.Point(171, 58)
        Me.cmdLeft_Day.Name = "cmdLeft_Day"
        Me.cmdLeft_Day.Size = New System.Drawing.Size(38, 37)
        Me.cmdLeft_Day.TabIndex = 45
        Me.cmdLeft_Day.UseVisualStyleBackColor = True
        '
        'txtDate
        '
        Me.txtDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDate.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.txtDate.Location = New System.Drawing.Point(171, 25)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.ReadOnly = True
        Me.txtDate.Size = New System.Drawing.Size(114, 27)
        Me.txtDate.TabIndex = 43
        Me.txtDate.Text = "105/3/7"
        Me.txtDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("新細明體", 12.5!)
        Me.Label5.Location = New System.Drawing.Point(63, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 19)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "統計日期:"
        '
        'C1SizerLight1
        '
        Me.C1SizerLight1.Enabled = False
        Me.C1SizerLight1.ResizeFonts = False
        Me.C1SizerLight1.SetAutoResize(Me, False)
        '
        'Timer1
        '
        '
        'fmAP302
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(792, 570)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlTop)
        Me.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.Name = "fmAP302"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fmMain"
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        CType(Me.TabPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage.ResumeLayout(False)
        Me.pag1.ResumeLayout(False)
        Me.pag1.PerformLayout()
        CType(Me.fg0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pag2.ResumeLayout(False)
        Me.pag2.PerformLayout()
        CType(Me.fgDayRpt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgDayRpt2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pag3.ResumeLayout(False)
        Me.pag3.PerformLayout()
        Me.pag4.ResumeLayout(False)
        CType(Me.fgCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgTmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fg6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pag5.ResumeLayout(False)
        Me.Pag5.PerformLayout()
        CType(Me.C1SizerLight1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
