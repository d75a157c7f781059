<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DALDENIX_100
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DALDENIX_100))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblProductName = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.cmbSerialPort = New System.Windows.Forms.ComboBox()
        Me.cmdConnect = New System.Windows.Forms.Button()
        Me.tlpGraph = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.chartDetect = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.lblDetect = New System.Windows.Forms.Label()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtThreshM = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtThreshP = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblFnLogLabel = New System.Windows.Forms.Label()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdSaveAll = New System.Windows.Forms.Button()
        Me.cmdSaveDetect = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel27 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblCmdReceive = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel26 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblCmdSend = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel25 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblcmdTime = New System.Windows.Forms.Label()
        Me.lblFnLog = New System.Windows.Forms.Label()
        Me.lblOnLogSave = New System.Windows.Forms.Label()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbTimeScale = New System.Windows.Forms.ComboBox()
        Me.cmdSendCmd = New System.Windows.Forms.Button()
        Me.txtSendCmd = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel18 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtVer = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.cmdQueryDetect = New System.Windows.Forms.Button()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtQueryMode = New System.Windows.Forms.TextBox()
        Me.cmdQueryMode = New System.Windows.Forms.Button()
        Me.cmdSleepMode = New System.Windows.Forms.Button()
        Me.cmdDetectMode = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdQueryThreshN = New System.Windows.Forms.Button()
        Me.cmdQueryThreshP = New System.Windows.Forms.Button()
        Me.TableLayoutPanel19 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel20 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel22 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel24 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtQueryThreshAD = New System.Windows.Forms.TextBox()
        Me.txtQueryThreshMode = New System.Windows.Forms.TextBox()
        Me.cmdQueryThreshAD = New System.Windows.Forms.Button()
        Me.cmdQueryThreshMode = New System.Windows.Forms.Button()
        Me.TableLayoutPanel21 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel23 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdThreshCommand = New System.Windows.Forms.Button()
        Me.cmdThreshAnalog = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.timPortScan = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpGraph.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        CType(Me.chartDetect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel27.SuspendLayout()
        Me.TableLayoutPanel26.SuspendLayout()
        Me.TableLayoutPanel25.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel17.SuspendLayout()
        Me.TableLayoutPanel18.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.TableLayoutPanel16.SuspendLayout()
        Me.TableLayoutPanel19.SuspendLayout()
        Me.TableLayoutPanel20.SuspendLayout()
        Me.TableLayoutPanel22.SuspendLayout()
        Me.TableLayoutPanel24.SuspendLayout()
        Me.TableLayoutPanel21.SuspendLayout()
        Me.TableLayoutPanel23.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.StatusStrip1, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tlpGraph, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1370, 442)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblProductName, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1370, 30)
        Me.TableLayoutPanel2.TabIndex = 3
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(1170, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 30)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'lblProductName
        '
        Me.lblProductName.AutoSize = True
        Me.lblProductName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblProductName.Font = New System.Drawing.Font("Arial Black", 14.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.lblProductName.Location = New System.Drawing.Point(3, 0)
        Me.lblProductName.Name = "lblProductName"
        Me.lblProductName.Size = New System.Drawing.Size(1164, 30)
        Me.lblProductName.TabIndex = 4
        Me.lblProductName.Text = "DALDENIX"
        Me.lblProductName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 422)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1370, 20)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 4
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.PictureBox3, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmbSerialPort, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdConnect, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 30)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(1370, 30)
        Me.TableLayoutPanel3.TabIndex = 5
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.White
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.InitialImage = CType(resources.GetObject("PictureBox3.InitialImage"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(1170, 0)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(200, 30)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 22
        Me.PictureBox3.TabStop = False
        '
        'cmbSerialPort
        '
        Me.cmbSerialPort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSerialPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSerialPort.FormattingEnabled = True
        Me.cmbSerialPort.Location = New System.Drawing.Point(3, 3)
        Me.cmbSerialPort.Name = "cmbSerialPort"
        Me.cmbSerialPort.Size = New System.Drawing.Size(94, 24)
        Me.cmbSerialPort.TabIndex = 0
        '
        'cmdConnect
        '
        Me.cmdConnect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdConnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConnect.Location = New System.Drawing.Point(103, 3)
        Me.cmdConnect.Name = "cmdConnect"
        Me.cmdConnect.Size = New System.Drawing.Size(114, 24)
        Me.cmdConnect.TabIndex = 1
        Me.cmdConnect.Text = "Connect"
        Me.cmdConnect.UseVisualStyleBackColor = True
        '
        'tlpGraph
        '
        Me.tlpGraph.ColumnCount = 1
        Me.tlpGraph.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpGraph.Controls.Add(Me.TableLayoutPanel4, 0, 0)
        Me.tlpGraph.Controls.Add(Me.TableLayoutPanel9, 0, 1)
        Me.tlpGraph.Controls.Add(Me.TableLayoutPanel11, 0, 2)
        Me.tlpGraph.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpGraph.Location = New System.Drawing.Point(0, 60)
        Me.tlpGraph.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpGraph.Name = "tlpGraph"
        Me.tlpGraph.RowCount = 3
        Me.tlpGraph.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpGraph.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tlpGraph.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.tlpGraph.Size = New System.Drawing.Size(1370, 362)
        Me.tlpGraph.TabIndex = 7
        Me.tlpGraph.Visible = False
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 210.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel8, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel5, 1, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(1370, 237)
        Me.TableLayoutPanel4.TabIndex = 7
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.chartDetect, 0, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.lblDetect, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.TableLayoutPanel10, 0, 1)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel8.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 3
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(1160, 237)
        Me.TableLayoutPanel8.TabIndex = 3
        '
        'chartDetect
        '
        ChartArea1.Name = "ChartArea1"
        Me.chartDetect.ChartAreas.Add(ChartArea1)
        Me.chartDetect.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Name = "Legend1"
        Me.chartDetect.Legends.Add(Legend1)
        Me.chartDetect.Location = New System.Drawing.Point(0, 90)
        Me.chartDetect.Margin = New System.Windows.Forms.Padding(0)
        Me.chartDetect.Name = "chartDetect"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.chartDetect.Series.Add(Series1)
        Me.chartDetect.Size = New System.Drawing.Size(1160, 147)
        Me.chartDetect.TabIndex = 0
        Me.chartDetect.Text = "d"
        '
        'lblDetect
        '
        Me.lblDetect.AutoSize = True
        Me.lblDetect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDetect.Font = New System.Drawing.Font("MS UI Gothic", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDetect.Location = New System.Drawing.Point(3, 0)
        Me.lblDetect.Name = "lblDetect"
        Me.lblDetect.Size = New System.Drawing.Size(1154, 50)
        Me.lblDetect.TabIndex = 1
        Me.lblDetect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.ColumnCount = 7
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.txtThreshM, 4, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label13, 5, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label11, 3, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label10, 2, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.txtThreshP, 1, 0)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(0, 50)
        Me.TableLayoutPanel10.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 1
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(1160, 40)
        Me.TableLayoutPanel10.TabIndex = 2
        '
        'txtThreshM
        '
        Me.txtThreshM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtThreshM.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtThreshM.Location = New System.Drawing.Point(273, 3)
        Me.txtThreshM.Name = "txtThreshM"
        Me.txtThreshM.Size = New System.Drawing.Size(74, 34)
        Me.txtThreshM.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Location = New System.Drawing.Point(353, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 40)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "cm"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Location = New System.Drawing.Point(193, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 40)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Thresholod" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Range)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Leave"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(163, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 40)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "cm"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Location = New System.Drawing.Point(3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 40)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Thresholod" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Range)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Approach"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtThreshP
        '
        Me.txtThreshP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtThreshP.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtThreshP.Location = New System.Drawing.Point(83, 3)
        Me.txtThreshP.Name = "txtThreshP"
        Me.txtThreshP.Size = New System.Drawing.Size(74, 34)
        Me.txtThreshP.TabIndex = 6
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.lblFnLogLabel, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel6, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label1, 0, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel7, 0, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.lblFnLog, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.lblOnLogSave, 0, 1)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(1160, 0)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 6
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(210, 237)
        Me.TableLayoutPanel5.TabIndex = 4
        '
        'lblFnLogLabel
        '
        Me.lblFnLogLabel.AutoSize = True
        Me.lblFnLogLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFnLogLabel.Location = New System.Drawing.Point(3, 80)
        Me.lblFnLogLabel.Name = "lblFnLogLabel"
        Me.lblFnLogLabel.Size = New System.Drawing.Size(204, 20)
        Me.lblFnLogLabel.TabIndex = 3
        Me.lblFnLogLabel.Text = "Log file name"
        Me.lblFnLogLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.cmdSaveAll, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.cmdSaveDetect, 0, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(210, 50)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'cmdSaveAll
        '
        Me.cmdSaveAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdSaveAll.Location = New System.Drawing.Point(108, 3)
        Me.cmdSaveAll.Name = "cmdSaveAll"
        Me.cmdSaveAll.Size = New System.Drawing.Size(99, 44)
        Me.cmdSaveAll.TabIndex = 1
        Me.cmdSaveAll.Text = "Save log" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(All commands)"
        Me.cmdSaveAll.UseVisualStyleBackColor = True
        '
        'cmdSaveDetect
        '
        Me.cmdSaveDetect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdSaveDetect.Location = New System.Drawing.Point(3, 3)
        Me.cmdSaveDetect.Name = "cmdSaveDetect"
        Me.cmdSaveDetect.Size = New System.Drawing.Size(99, 44)
        Me.cmdSaveDetect.TabIndex = 0
        Me.cmdSaveDetect.Text = "Save log" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Detect result only)"
        Me.cmdSaveDetect.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(3, 160)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(204, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Command log"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel7.ColumnCount = 3
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel27, 2, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel26, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel25, 0, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 180)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(210, 57)
        Me.TableLayoutPanel7.TabIndex = 2
        '
        'TableLayoutPanel27
        '
        Me.TableLayoutPanel27.ColumnCount = 1
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel27.Controls.Add(Me.lblCmdReceive, 0, 1)
        Me.TableLayoutPanel27.Controls.Add(Me.Label18, 0, 0)
        Me.TableLayoutPanel27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel27.Location = New System.Drawing.Point(135, 0)
        Me.TableLayoutPanel27.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel27.Name = "TableLayoutPanel27"
        Me.TableLayoutPanel27.RowCount = 2
        Me.TableLayoutPanel27.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel27.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel27.Size = New System.Drawing.Size(75, 57)
        Me.TableLayoutPanel27.TabIndex = 2
        '
        'lblCmdReceive
        '
        Me.lblCmdReceive.AutoSize = True
        Me.lblCmdReceive.BackColor = System.Drawing.SystemColors.Window
        Me.lblCmdReceive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCmdReceive.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCmdReceive.Location = New System.Drawing.Point(3, 28)
        Me.lblCmdReceive.Margin = New System.Windows.Forms.Padding(3)
        Me.lblCmdReceive.Name = "lblCmdReceive"
        Me.lblCmdReceive.Size = New System.Drawing.Size(69, 26)
        Me.lblCmdReceive.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.Location = New System.Drawing.Point(3, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(69, 25)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Receive"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel26
        '
        Me.TableLayoutPanel26.ColumnCount = 1
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel26.Controls.Add(Me.lblCmdSend, 0, 1)
        Me.TableLayoutPanel26.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel26.Location = New System.Drawing.Point(60, 0)
        Me.TableLayoutPanel26.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel26.Name = "TableLayoutPanel26"
        Me.TableLayoutPanel26.RowCount = 2
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel26.Size = New System.Drawing.Size(75, 57)
        Me.TableLayoutPanel26.TabIndex = 1
        '
        'lblCmdSend
        '
        Me.lblCmdSend.AutoSize = True
        Me.lblCmdSend.BackColor = System.Drawing.SystemColors.Window
        Me.lblCmdSend.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCmdSend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCmdSend.Location = New System.Drawing.Point(3, 28)
        Me.lblCmdSend.Margin = New System.Windows.Forms.Padding(3)
        Me.lblCmdSend.Name = "lblCmdSend"
        Me.lblCmdSend.Size = New System.Drawing.Size(69, 26)
        Me.lblCmdSend.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 25)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Send"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel25
        '
        Me.TableLayoutPanel25.ColumnCount = 1
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel25.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel25.Controls.Add(Me.lblcmdTime, 0, 1)
        Me.TableLayoutPanel25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel25.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel25.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel25.Name = "TableLayoutPanel25"
        Me.TableLayoutPanel25.RowCount = 2
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel25.Size = New System.Drawing.Size(60, 57)
        Me.TableLayoutPanel25.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 25)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Time"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblcmdTime
        '
        Me.lblcmdTime.AutoSize = True
        Me.lblcmdTime.BackColor = System.Drawing.SystemColors.Window
        Me.lblcmdTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcmdTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblcmdTime.Location = New System.Drawing.Point(3, 28)
        Me.lblcmdTime.Margin = New System.Windows.Forms.Padding(3)
        Me.lblcmdTime.Name = "lblcmdTime"
        Me.lblcmdTime.Size = New System.Drawing.Size(54, 26)
        Me.lblcmdTime.TabIndex = 3
        '
        'lblFnLog
        '
        Me.lblFnLog.AutoSize = True
        Me.lblFnLog.BackColor = System.Drawing.SystemColors.Control
        Me.lblFnLog.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFnLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFnLog.Location = New System.Drawing.Point(3, 103)
        Me.lblFnLog.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFnLog.Name = "lblFnLog"
        Me.lblFnLog.Size = New System.Drawing.Size(204, 54)
        Me.lblFnLog.TabIndex = 4
        '
        'lblOnLogSave
        '
        Me.lblOnLogSave.AutoSize = True
        Me.lblOnLogSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblOnLogSave.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOnLogSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOnLogSave.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOnLogSave.Location = New System.Drawing.Point(3, 50)
        Me.lblOnLogSave.Name = "lblOnLogSave"
        Me.lblOnLogSave.Size = New System.Drawing.Size(204, 30)
        Me.lblOnLogSave.TabIndex = 5
        Me.lblOnLogSave.Text = "Saving now"
        Me.lblOnLogSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblOnLogSave.Visible = False
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 9
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.Label5, 2, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.cmbTimeScale, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.cmdSendCmd, 3, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.txtSendCmd, 4, 0)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(0, 237)
        Me.TableLayoutPanel9.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(1370, 25)
        Me.TableLayoutPanel9.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(153, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 25)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "sec"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 25)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "TimeScale"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTimeScale
        '
        Me.cmbTimeScale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbTimeScale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTimeScale.FormattingEnabled = True
        Me.cmbTimeScale.Items.AddRange(New Object() {"0.1", "0.2", "0.5", "1", "2", "5", "10", "20", "50", "100", "200", "500", "1000"})
        Me.cmbTimeScale.Location = New System.Drawing.Point(78, 3)
        Me.cmbTimeScale.Name = "cmbTimeScale"
        Me.cmbTimeScale.Size = New System.Drawing.Size(69, 20)
        Me.cmbTimeScale.TabIndex = 1
        '
        'cmdSendCmd
        '
        Me.cmdSendCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdSendCmd.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSendCmd.Location = New System.Drawing.Point(193, 3)
        Me.cmdSendCmd.Name = "cmdSendCmd"
        Me.cmdSendCmd.Size = New System.Drawing.Size(84, 19)
        Me.cmdSendCmd.TabIndex = 3
        Me.cmdSendCmd.Text = "Send command"
        Me.cmdSendCmd.UseVisualStyleBackColor = True
        '
        'txtSendCmd
        '
        Me.txtSendCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSendCmd.Location = New System.Drawing.Point(283, 3)
        Me.txtSendCmd.Name = "txtSendCmd"
        Me.txtSendCmd.Size = New System.Drawing.Size(114, 19)
        Me.txtSendCmd.TabIndex = 4
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.ColumnCount = 5
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 640.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 320.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.TableLayoutPanel17, 3, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.cmdQueryDetect, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.TableLayoutPanel12, 2, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.TableLayoutPanel15, 1, 0)
        Me.TableLayoutPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(0, 262)
        Me.TableLayoutPanel11.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 1
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(1370, 100)
        Me.TableLayoutPanel11.TabIndex = 9
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.ColumnCount = 1
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel17.Controls.Add(Me.TableLayoutPanel18, 0, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.lblCount, 0, 1)
        Me.TableLayoutPanel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel17.Location = New System.Drawing.Point(1040, 0)
        Me.TableLayoutPanel17.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        Me.TableLayoutPanel17.RowCount = 3
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel17.Size = New System.Drawing.Size(80, 100)
        Me.TableLayoutPanel17.TabIndex = 8
        '
        'TableLayoutPanel18
        '
        Me.TableLayoutPanel18.ColumnCount = 2
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel18.Controls.Add(Me.txtVer, 0, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.Label15, 0, 0)
        Me.TableLayoutPanel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel18.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel18.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
        Me.TableLayoutPanel18.RowCount = 1
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel18.Size = New System.Drawing.Size(80, 25)
        Me.TableLayoutPanel18.TabIndex = 0
        '
        'txtVer
        '
        Me.txtVer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtVer.Location = New System.Drawing.Point(43, 3)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.ReadOnly = True
        Me.txtVer.Size = New System.Drawing.Size(34, 19)
        Me.txtVer.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Location = New System.Drawing.Point(1, 1)
        Me.Label15.Margin = New System.Windows.Forms.Padding(1)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 23)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Ver"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Location = New System.Drawing.Point(3, 25)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(47, 12)
        Me.lblCount.TabIndex = 1
        Me.lblCount.Text = "lblCount"
        '
        'cmdQueryDetect
        '
        Me.cmdQueryDetect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdQueryDetect.Location = New System.Drawing.Point(3, 3)
        Me.cmdQueryDetect.Name = "cmdQueryDetect"
        Me.cmdQueryDetect.Size = New System.Drawing.Size(74, 94)
        Me.cmdQueryDetect.TabIndex = 6
        Me.cmdQueryDetect.Text = "Query" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Detect" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "status" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdQueryDetect.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.ColumnCount = 1
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.TableLayoutPanel14, 0, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.Label6, 0, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.TableLayoutPanel13, 0, 1)
        Me.TableLayoutPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(720, 0)
        Me.TableLayoutPanel12.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 3
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(320, 100)
        Me.TableLayoutPanel12.TabIndex = 0
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.ColumnCount = 4
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 79.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 81.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.txtQueryMode, 3, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.cmdQueryMode, 2, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.cmdSleepMode, 1, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.cmdDetectMode, 0, 0)
        Me.TableLayoutPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(0, 50)
        Me.TableLayoutPanel14.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 1
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(320, 50)
        Me.TableLayoutPanel14.TabIndex = 3
        '
        'txtQueryMode
        '
        Me.txtQueryMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtQueryMode.Location = New System.Drawing.Point(242, 3)
        Me.txtQueryMode.Name = "txtQueryMode"
        Me.txtQueryMode.ReadOnly = True
        Me.txtQueryMode.Size = New System.Drawing.Size(75, 19)
        Me.txtQueryMode.TabIndex = 11
        '
        'cmdQueryMode
        '
        Me.cmdQueryMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdQueryMode.Location = New System.Drawing.Point(162, 3)
        Me.cmdQueryMode.Name = "cmdQueryMode"
        Me.cmdQueryMode.Size = New System.Drawing.Size(74, 44)
        Me.cmdQueryMode.TabIndex = 10
        Me.cmdQueryMode.Text = "Query→"
        Me.cmdQueryMode.UseVisualStyleBackColor = True
        '
        'cmdSleepMode
        '
        Me.cmdSleepMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdSleepMode.Location = New System.Drawing.Point(83, 3)
        Me.cmdSleepMode.Name = "cmdSleepMode"
        Me.cmdSleepMode.Size = New System.Drawing.Size(73, 44)
        Me.cmdSleepMode.TabIndex = 9
        Me.cmdSleepMode.Text = "Sleep"
        Me.cmdSleepMode.UseVisualStyleBackColor = True
        '
        'cmdDetectMode
        '
        Me.cmdDetectMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdDetectMode.Location = New System.Drawing.Point(3, 3)
        Me.cmdDetectMode.Name = "cmdDetectMode"
        Me.cmdDetectMode.Size = New System.Drawing.Size(74, 44)
        Me.cmdDetectMode.TabIndex = 8
        Me.cmdDetectMode.Text = "Wake"
        Me.cmdDetectMode.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(1, 1)
        Me.Label6.Margin = New System.Windows.Forms.Padding(1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(318, 23)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Wake/Sleep mode"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.ColumnCount = 2
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.Controls.Add(Me.Label9, 0, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(0, 25)
        Me.TableLayoutPanel13.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(320, 25)
        Me.TableLayoutPanel13.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Location = New System.Drawing.Point(161, 1)
        Me.Label9.Margin = New System.Windows.Forms.Padding(1)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(158, 23)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Query"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(1, 1)
        Me.Label7.Margin = New System.Windows.Forms.Padding(1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(158, 23)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Setting"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.ColumnCount = 1
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel15.Controls.Add(Me.Label12, 0, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.TableLayoutPanel16, 0, 1)
        Me.TableLayoutPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(80, 0)
        Me.TableLayoutPanel15.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 2
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(640, 100)
        Me.TableLayoutPanel15.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Location = New System.Drawing.Point(1, 1)
        Me.Label12.Margin = New System.Windows.Forms.Padding(1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(638, 23)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Threshold (Detect range)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel16
        '
        Me.TableLayoutPanel16.ColumnCount = 3
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 480.0!))
        Me.TableLayoutPanel16.Controls.Add(Me.cmdQueryThreshN, 0, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.cmdQueryThreshP, 0, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.TableLayoutPanel19, 2, 0)
        Me.TableLayoutPanel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel16.Location = New System.Drawing.Point(0, 25)
        Me.TableLayoutPanel16.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        Me.TableLayoutPanel16.RowCount = 1
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel16.Size = New System.Drawing.Size(640, 75)
        Me.TableLayoutPanel16.TabIndex = 0
        '
        'cmdQueryThreshN
        '
        Me.cmdQueryThreshN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdQueryThreshN.Location = New System.Drawing.Point(83, 3)
        Me.cmdQueryThreshN.Name = "cmdQueryThreshN"
        Me.cmdQueryThreshN.Size = New System.Drawing.Size(74, 69)
        Me.cmdQueryThreshN.TabIndex = 8
        Me.cmdQueryThreshN.Text = "Query" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Leave"
        Me.cmdQueryThreshN.UseVisualStyleBackColor = True
        '
        'cmdQueryThreshP
        '
        Me.cmdQueryThreshP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdQueryThreshP.Location = New System.Drawing.Point(3, 3)
        Me.cmdQueryThreshP.Name = "cmdQueryThreshP"
        Me.cmdQueryThreshP.Size = New System.Drawing.Size(74, 69)
        Me.cmdQueryThreshP.TabIndex = 7
        Me.cmdQueryThreshP.Text = "Query" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Approach"
        Me.cmdQueryThreshP.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel19
        '
        Me.TableLayoutPanel19.ColumnCount = 1
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel19.Controls.Add(Me.TableLayoutPanel20, 0, 1)
        Me.TableLayoutPanel19.Controls.Add(Me.Label14, 0, 0)
        Me.TableLayoutPanel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel19.Location = New System.Drawing.Point(160, 0)
        Me.TableLayoutPanel19.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel19.Name = "TableLayoutPanel19"
        Me.TableLayoutPanel19.RowCount = 2
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel19.Size = New System.Drawing.Size(480, 75)
        Me.TableLayoutPanel19.TabIndex = 9
        '
        'TableLayoutPanel20
        '
        Me.TableLayoutPanel20.ColumnCount = 2
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
        Me.TableLayoutPanel20.Controls.Add(Me.TableLayoutPanel22, 1, 0)
        Me.TableLayoutPanel20.Controls.Add(Me.TableLayoutPanel21, 0, 0)
        Me.TableLayoutPanel20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel20.Location = New System.Drawing.Point(0, 25)
        Me.TableLayoutPanel20.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel20.Name = "TableLayoutPanel20"
        Me.TableLayoutPanel20.RowCount = 1
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel20.Size = New System.Drawing.Size(480, 50)
        Me.TableLayoutPanel20.TabIndex = 0
        '
        'TableLayoutPanel22
        '
        Me.TableLayoutPanel22.ColumnCount = 1
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel22.Controls.Add(Me.Label17, 0, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.TableLayoutPanel24, 0, 1)
        Me.TableLayoutPanel22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel22.Location = New System.Drawing.Point(160, 0)
        Me.TableLayoutPanel22.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel22.Name = "TableLayoutPanel22"
        Me.TableLayoutPanel22.RowCount = 2
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel22.Size = New System.Drawing.Size(320, 50)
        Me.TableLayoutPanel22.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Location = New System.Drawing.Point(1, 1)
        Me.Label17.Margin = New System.Windows.Forms.Padding(1)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(318, 23)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Query"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel24
        '
        Me.TableLayoutPanel24.ColumnCount = 4
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel24.Controls.Add(Me.txtQueryThreshAD, 3, 0)
        Me.TableLayoutPanel24.Controls.Add(Me.txtQueryThreshMode, 0, 0)
        Me.TableLayoutPanel24.Controls.Add(Me.cmdQueryThreshAD, 2, 0)
        Me.TableLayoutPanel24.Controls.Add(Me.cmdQueryThreshMode, 0, 0)
        Me.TableLayoutPanel24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel24.Location = New System.Drawing.Point(0, 25)
        Me.TableLayoutPanel24.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel24.Name = "TableLayoutPanel24"
        Me.TableLayoutPanel24.RowCount = 1
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel24.Size = New System.Drawing.Size(320, 25)
        Me.TableLayoutPanel24.TabIndex = 1
        '
        'txtQueryThreshAD
        '
        Me.txtQueryThreshAD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtQueryThreshAD.Location = New System.Drawing.Point(243, 3)
        Me.txtQueryThreshAD.Name = "txtQueryThreshAD"
        Me.txtQueryThreshAD.ReadOnly = True
        Me.txtQueryThreshAD.Size = New System.Drawing.Size(74, 19)
        Me.txtQueryThreshAD.TabIndex = 13
        '
        'txtQueryThreshMode
        '
        Me.txtQueryThreshMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtQueryThreshMode.Location = New System.Drawing.Point(83, 3)
        Me.txtQueryThreshMode.Name = "txtQueryThreshMode"
        Me.txtQueryThreshMode.ReadOnly = True
        Me.txtQueryThreshMode.Size = New System.Drawing.Size(74, 19)
        Me.txtQueryThreshMode.TabIndex = 12
        '
        'cmdQueryThreshAD
        '
        Me.cmdQueryThreshAD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdQueryThreshAD.Location = New System.Drawing.Point(163, 3)
        Me.cmdQueryThreshAD.Name = "cmdQueryThreshAD"
        Me.cmdQueryThreshAD.Size = New System.Drawing.Size(74, 19)
        Me.cmdQueryThreshAD.TabIndex = 10
        Me.cmdQueryThreshAD.Text = "AD value→"
        Me.cmdQueryThreshAD.UseVisualStyleBackColor = True
        '
        'cmdQueryThreshMode
        '
        Me.cmdQueryThreshMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdQueryThreshMode.Location = New System.Drawing.Point(3, 3)
        Me.cmdQueryThreshMode.Name = "cmdQueryThreshMode"
        Me.cmdQueryThreshMode.Size = New System.Drawing.Size(74, 19)
        Me.cmdQueryThreshMode.TabIndex = 9
        Me.cmdQueryThreshMode.Text = "Mode→"
        Me.cmdQueryThreshMode.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel21
        '
        Me.TableLayoutPanel21.ColumnCount = 1
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel21.Controls.Add(Me.Label16, 0, 0)
        Me.TableLayoutPanel21.Controls.Add(Me.TableLayoutPanel23, 0, 1)
        Me.TableLayoutPanel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel21.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel21.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel21.Name = "TableLayoutPanel21"
        Me.TableLayoutPanel21.RowCount = 2
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel21.Size = New System.Drawing.Size(160, 50)
        Me.TableLayoutPanel21.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Location = New System.Drawing.Point(1, 1)
        Me.Label16.Margin = New System.Windows.Forms.Padding(1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(158, 23)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Mode setting"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel23
        '
        Me.TableLayoutPanel23.ColumnCount = 2
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel23.Controls.Add(Me.cmdThreshCommand, 0, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.cmdThreshAnalog, 0, 0)
        Me.TableLayoutPanel23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel23.Location = New System.Drawing.Point(0, 25)
        Me.TableLayoutPanel23.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel23.Name = "TableLayoutPanel23"
        Me.TableLayoutPanel23.RowCount = 1
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel23.Size = New System.Drawing.Size(160, 25)
        Me.TableLayoutPanel23.TabIndex = 0
        '
        'cmdThreshCommand
        '
        Me.cmdThreshCommand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdThreshCommand.Location = New System.Drawing.Point(83, 3)
        Me.cmdThreshCommand.Name = "cmdThreshCommand"
        Me.cmdThreshCommand.Size = New System.Drawing.Size(74, 19)
        Me.cmdThreshCommand.TabIndex = 9
        Me.cmdThreshCommand.Text = "Command"
        Me.cmdThreshCommand.UseVisualStyleBackColor = True
        '
        'cmdThreshAnalog
        '
        Me.cmdThreshAnalog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdThreshAnalog.Location = New System.Drawing.Point(3, 3)
        Me.cmdThreshAnalog.Name = "cmdThreshAnalog"
        Me.cmdThreshAnalog.Size = New System.Drawing.Size(74, 19)
        Me.cmdThreshAnalog.TabIndex = 8
        Me.cmdThreshAnalog.Text = "Analog"
        Me.cmdThreshAnalog.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Location = New System.Drawing.Point(1, 1)
        Me.Label14.Margin = New System.Windows.Forms.Padding(1)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(478, 23)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Switch Analog/Command mode"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timPortScan
        '
        '
        'DALDENIX_100
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 442)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "DALDENIX_100"
        Me.Text = "DALDENIX Evaluate tool Rev0.01"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpGraph.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        CType(Me.chartDetect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel27.ResumeLayout(False)
        Me.TableLayoutPanel27.PerformLayout()
        Me.TableLayoutPanel26.ResumeLayout(False)
        Me.TableLayoutPanel26.PerformLayout()
        Me.TableLayoutPanel25.ResumeLayout(False)
        Me.TableLayoutPanel25.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.TableLayoutPanel17.PerformLayout()
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.TableLayoutPanel18.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.TableLayoutPanel19.ResumeLayout(False)
        Me.TableLayoutPanel19.PerformLayout()
        Me.TableLayoutPanel20.ResumeLayout(False)
        Me.TableLayoutPanel22.ResumeLayout(False)
        Me.TableLayoutPanel22.PerformLayout()
        Me.TableLayoutPanel24.ResumeLayout(False)
        Me.TableLayoutPanel24.PerformLayout()
        Me.TableLayoutPanel21.ResumeLayout(False)
        Me.TableLayoutPanel21.PerformLayout()
        Me.TableLayoutPanel23.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblProductName As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmbSerialPort As System.Windows.Forms.ComboBox
    Friend WithEvents cmdConnect As System.Windows.Forms.Button
    Friend WithEvents tlpGraph As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbTimeScale As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents chartDetect As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents lblDetect As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtThreshM As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtThreshP As System.Windows.Forms.TextBox
    Friend WithEvents cmdSendCmd As System.Windows.Forms.Button
    Friend WithEvents txtSendCmd As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel17 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel18 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtVer As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmdQueryDetect As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel12 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel14 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdQueryMode As System.Windows.Forms.Button
    Friend WithEvents cmdSleepMode As System.Windows.Forms.Button
    Friend WithEvents cmdDetectMode As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel13 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel15 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel16 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdQueryThreshN As System.Windows.Forms.Button
    Friend WithEvents cmdQueryThreshP As System.Windows.Forms.Button
    Friend WithEvents txtQueryMode As System.Windows.Forms.TextBox
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents timPortScan As System.Windows.Forms.Timer
    Friend WithEvents TableLayoutPanel19 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel20 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel22 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel24 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtQueryThreshAD As System.Windows.Forms.TextBox
    Friend WithEvents txtQueryThreshMode As System.Windows.Forms.TextBox
    Friend WithEvents cmdQueryThreshAD As System.Windows.Forms.Button
    Friend WithEvents cmdQueryThreshMode As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel21 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel23 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdThreshCommand As System.Windows.Forms.Button
    Friend WithEvents cmdThreshAnalog As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdSaveAll As System.Windows.Forms.Button
    Friend WithEvents cmdSaveDetect As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel27 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblCmdReceive As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel26 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblCmdSend As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel25 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblcmdTime As System.Windows.Forms.Label
    Friend WithEvents lblFnLogLabel As System.Windows.Forms.Label
    Friend WithEvents lblFnLog As System.Windows.Forms.Label
    Friend WithEvents lblOnLogSave As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox

End Class
