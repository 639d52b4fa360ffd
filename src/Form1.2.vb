Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Form Setup"

#Region "Designer Generated Code"

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.pnlSignatures = New System.Windows.Forms.Panel
        Me.cmdExitDetailScan = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.tblSignatureDetail = New System.Windows.Forms.TableLayoutPanel
        Me.lblCCM_RF = New System.Windows.Forms.Label
        Me.lblCCM_LF = New System.Windows.Forms.Label
        Me.lblCCM_RR = New System.Windows.Forms.Label
        Me.lblCCM_Total = New System.Windows.Forms.Label
        Me.lblLoad_RF = New System.Windows.Forms.Label
        Me.lblLoad_LF = New System.Windows.Forms.Label
        Me.lblLoad_RR = New System.Windows.Forms.Label
        Me.lblLoad_LR = New System.Windows.Forms.Label
        Me.lblLoad_Total = New System.Windows.Forms.Label
        Me.lblDist_RF = New System.Windows.Forms.Label
        Me.lblDist_LF = New System.Windows.Forms.Label
        Me.lblDist_RR = New System.Windows.Forms.Label
        Me.lblDist_LR = New System.Windows.Forms.Label
        Me.lblDist_Total = New System.Windows.Forms.Label
        Me.lblDeg_RF = New System.Windows.Forms.Label
        Me.lblDeg_LF = New System.Windows.Forms.Label
        Me.lblDeg_RR = New System.Windows.Forms.Label
        Me.lblDeg_LR = New System.Windows.Forms.Label
        Me.lblDeg_Total = New System.Windows.Forms.Label
        Me.lblCCM = New System.Windows.Forms.Label
        Me.lblLoad = New System.Windows.Forms.Label
        Me.lblDist = New System.Windows.Forms.Label
        Me.lblDeg = New System.Windows.Forms.Label
        Me.lblRF = New System.Windows.Forms.Label
        Me.lblLF = New System.Windows.Forms.Label
        Me.lblRR = New System.Windows.Forms.Label
        Me.lblLR = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblCCM_LR = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.lblOLoad_RF = New System.Windows.Forms.Label
        Me.lblOLoad_LF = New System.Windows.Forms.Label
        Me.lblOLoad_RR = New System.Windows.Forms.Label
        Me.lblOLoad_LR = New System.Windows.Forms.Label
        Me.lblOLoad_Total = New System.Windows.Forms.Label
        Me.lblODist_RF = New System.Windows.Forms.Label
        Me.lblODist_LF = New System.Windows.Forms.Label
        Me.lblODist_RR = New System.Windows.Forms.Label
        Me.lblODist_LR = New System.Windows.Forms.Label
        Me.lblODist_Total = New System.Windows.Forms.Label
        Me.lblODeg_RF = New System.Windows.Forms.Label
        Me.lblODeg_LF = New System.Windows.Forms.Label
        Me.lblODeg_RR = New System.Windows.Forms.Label
        Me.lblODeg_LR = New System.Windows.Forms.Label
        Me.lblODeg_Total = New System.Windows.Forms.Label
        Me.Label140 = New System.Windows.Forms.Label
        Me.Label141 = New System.Windows.Forms.Label
        Me.Label142 = New System.Windows.Forms.Label
        Me.Label143 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.Label145 = New System.Windows.Forms.Label
        Me.Label146 = New System.Windows.Forms.Label
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.Label149 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmdInner = New System.Windows.Forms.Button
        Me.cmdOuter = New System.Windows.Forms.Button
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmdAll = New System.Windows.Forms.Button
        Me.cmdCorner = New System.Windows.Forms.Button
        Me.cmdRF = New System.Windows.Forms.Button
        Me.cmdLF = New System.Windows.Forms.Button
        Me.cmdRR = New System.Windows.Forms.Button
        Me.cmdLR = New System.Windows.Forms.Button
        Me.cmdTotal = New System.Windows.Forms.Button
        Me.pbxSignature = New System.Windows.Forms.PictureBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SignatureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.OverlayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HideToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutSignatureViewerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenOverlaySig = New System.Windows.Forms.OpenFileDialog
        Me.OpenFile = New System.Windows.Forms.OpenFileDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.pnlSignatures.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.tblSignatureDetail.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.pbxSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSignatures
        '
        Me.pnlSignatures.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.pnlSignatures.Controls.Add(Me.cmdExitDetailScan)
        Me.pnlSignatures.Controls.Add(Me.GroupBox8)
        Me.pnlSignatures.Controls.Add(Me.GroupBox7)
        Me.pnlSignatures.Controls.Add(Me.GroupBox2)
        Me.pnlSignatures.Controls.Add(Me.HScrollBar1)
        Me.pnlSignatures.Controls.Add(Me.GroupBox4)
        Me.pnlSignatures.Controls.Add(Me.pbxSignature)
        Me.pnlSignatures.Location = New System.Drawing.Point(0, 24)
        Me.pnlSignatures.Name = "pnlSignatures"
        Me.pnlSignatures.Size = New System.Drawing.Size(939, 467)
        Me.pnlSignatures.TabIndex = 35
        '
        'cmdExitDetailScan
        '
        Me.cmdExitDetailScan.Enabled = False
        Me.cmdExitDetailScan.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExitDetailScan.Location = New System.Drawing.Point(709, 420)
        Me.cmdExitDetailScan.Name = "cmdExitDetailScan"
        Me.cmdExitDetailScan.Size = New System.Drawing.Size(156, 37)
        Me.cmdExitDetailScan.TabIndex = 10
        Me.cmdExitDetailScan.TabStop = False
        Me.cmdExitDetailScan.Text = "Clear Detail Scan"
        Me.cmdExitDetailScan.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.tblSignatureDetail)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(660, 6)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(267, 200)
        Me.GroupBox8.TabIndex = 10
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Signature"
        '
        'tblSignatureDetail
        '
        Me.tblSignatureDetail.BackColor = System.Drawing.Color.DarkOrange
        Me.tblSignatureDetail.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.InsetDouble
        Me.tblSignatureDetail.ColumnCount = 5
        Me.tblSignatureDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.70375!))
        Me.tblSignatureDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.82406!))
        Me.tblSignatureDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.82406!))
        Me.tblSignatureDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.82406!))
        Me.tblSignatureDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.82406!))
        Me.tblSignatureDetail.Controls.Add(Me.lblCCM_RF, 4, 5)
        Me.tblSignatureDetail.Controls.Add(Me.lblCCM_LF, 4, 4)
        Me.tblSignatureDetail.Controls.Add(Me.lblCCM_RR, 4, 3)
        Me.tblSignatureDetail.Controls.Add(Me.lblCCM_Total, 4, 1)
        Me.tblSignatureDetail.Controls.Add(Me.lblLoad_RF, 3, 5)
        Me.tblSignatureDetail.Controls.Add(Me.lblLoad_LF, 3, 4)
        Me.tblSignatureDetail.Controls.Add(Me.lblLoad_RR, 3, 3)
        Me.tblSignatureDetail.Controls.Add(Me.lblLoad_LR, 3, 2)
        Me.tblSignatureDetail.Controls.Add(Me.lblLoad_Total, 3, 1)
        Me.tblSignatureDetail.Controls.Add(Me.lblDist_RF, 2, 5)
        Me.tblSignatureDetail.Controls.Add(Me.lblDist_LF, 2, 4)
        Me.tblSignatureDetail.Controls.Add(Me.lblDist_RR, 2, 3)
        Me.tblSignatureDetail.Controls.Add(Me.lblDist_LR, 2, 2)
        Me.tblSignatureDetail.Controls.Add(Me.lblDist_Total, 2, 1)
        Me.tblSignatureDetail.Controls.Add(Me.lblDeg_RF, 1, 5)
        Me.tblSignatureDetail.Controls.Add(Me.lblDeg_LF, 1, 4)
        Me.tblSignatureDetail.Controls.Add(Me.lblDeg_RR, 1, 3)
        Me.tblSignatureDetail.Controls.Add(Me.lblDeg_LR, 1, 2)
        Me.tblSignatureDetail.Controls.Add(Me.lblDeg_Total, 1, 1)
        Me.tblSignatureDetail.Controls.Add(Me.lblCCM, 4, 0)
        Me.tblSignatureDetail.Controls.Add(Me.lblLoad, 3, 0)
        Me.tblSignatureDetail.Controls.Add(Me.lblDist, 2, 0)
        Me.tblSignatureDetail.Controls.Add(Me.lblDeg, 1, 0)
        Me.tblSignatureDetail.Controls.Add(Me.lblRF, 0, 5)
        Me.tblSignatureDetail.Controls.Add(Me.lblLF, 0, 4)
        Me.tblSignatureDetail.Controls.Add(Me.lblRR, 0, 3)
        Me.tblSignatureDetail.Controls.Add(Me.lblLR, 0, 2)
        Me.tblSignatureDetail.Controls.Add(Me.lblTotal, 0, 1)
        Me.tblSignatureDetail.Controls.Add(Me.lblCCM_LR, 4, 2)
        Me.tblSignatureDetail.Location = New System.Drawing.Point(9, 22)
        Me.tblSignatureDetail.Name = "tblSignatureDetail"
        Me.tblSignatureDetail.RowCount = 6
        Me.tblSignatureDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblSignatureDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblSignatureDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblSignatureDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblSignatureDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblSignatureDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblSignatureDetail.Size = New System.Drawing.Size(252, 164)
        Me.tblSignatureDetail.TabIndex = 7
        '
        'lblCCM_RF
        '
        Me.lblCCM_RF.AutoSize = True
        Me.lblCCM_RF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCCM_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCM_RF.Location = New System.Drawing.Point(204, 138)
        Me.lblCCM_RF.Name = "lblCCM_RF"
        Me.lblCCM_RF.Size = New System.Drawing.Size(42, 23)
        Me.lblCCM_RF.TabIndex = 28
        Me.lblCCM_RF.Text = "000.0"
        Me.lblCCM_RF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCCM_LF
        '
        Me.lblCCM_LF.AutoSize = True
        Me.lblCCM_LF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCCM_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCM_LF.Location = New System.Drawing.Point(204, 111)
        Me.lblCCM_LF.Name = "lblCCM_LF"
        Me.lblCCM_LF.Size = New System.Drawing.Size(42, 24)
        Me.lblCCM_LF.TabIndex = 27
        Me.lblCCM_LF.Text = "000.0"
        Me.lblCCM_LF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCCM_RR
        '
        Me.lblCCM_RR.AutoSize = True
        Me.lblCCM_RR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCCM_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCM_RR.Location = New System.Drawing.Point(204, 84)
        Me.lblCCM_RR.Name = "lblCCM_RR"
        Me.lblCCM_RR.Size = New System.Drawing.Size(42, 24)
        Me.lblCCM_RR.TabIndex = 26
        Me.lblCCM_RR.Text = "000.0"
        Me.lblCCM_RR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCCM_Total
        '
        Me.lblCCM_Total.AutoSize = True
        Me.lblCCM_Total.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCCM_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCM_Total.Location = New System.Drawing.Point(204, 30)
        Me.lblCCM_Total.Name = "lblCCM_Total"
        Me.lblCCM_Total.Size = New System.Drawing.Size(42, 24)
        Me.lblCCM_Total.TabIndex = 24
        Me.lblCCM_Total.Text = "000.0"
        Me.lblCCM_Total.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLoad_RF
        '
        Me.lblLoad_RF.AutoSize = True
        Me.lblLoad_RF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLoad_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoad_RF.Location = New System.Drawing.Point(155, 138)
        Me.lblLoad_RF.Name = "lblLoad_RF"
        Me.lblLoad_RF.Size = New System.Drawing.Size(40, 23)
        Me.lblLoad_RF.TabIndex = 23
        Me.lblLoad_RF.Text = "000.0"
        Me.lblLoad_RF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLoad_LF
        '
        Me.lblLoad_LF.AutoSize = True
        Me.lblLoad_LF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLoad_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoad_LF.Location = New System.Drawing.Point(155, 111)
        Me.lblLoad_LF.Name = "lblLoad_LF"
        Me.lblLoad_LF.Size = New System.Drawing.Size(40, 24)
        Me.lblLoad_LF.TabIndex = 22
        Me.lblLoad_LF.Text = "000.0"
        Me.lblLoad_LF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLoad_RR
        '
        Me.lblLoad_RR.AutoSize = True
        Me.lblLoad_RR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLoad_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoad_RR.Location = New System.Drawing.Point(155, 84)
        Me.lblLoad_RR.Name = "lblLoad_RR"
        Me.lblLoad_RR.Size = New System.Drawing.Size(40, 24)
        Me.lblLoad_RR.TabIndex = 21
        Me.lblLoad_RR.Text = "000.0"
        Me.lblLoad_RR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLoad_LR
        '
        Me.lblLoad_LR.AutoSize = True
        Me.lblLoad_LR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLoad_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoad_LR.Location = New System.Drawing.Point(155, 57)
        Me.lblLoad_LR.Name = "lblLoad_LR"
        Me.lblLoad_LR.Size = New System.Drawing.Size(40, 24)
        Me.lblLoad_LR.TabIndex = 20
        Me.lblLoad_LR.Text = "000.0"
        Me.lblLoad_LR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLoad_Total
        '
        Me.lblLoad_Total.AutoSize = True
        Me.lblLoad_Total.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLoad_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoad_Total.Location = New System.Drawing.Point(155, 30)
        Me.lblLoad_Total.Name = "lblLoad_Total"
        Me.lblLoad_Total.Size = New System.Drawing.Size(40, 24)
        Me.lblLoad_Total.TabIndex = 19
        Me.lblLoad_Total.Text = "000.0"
        Me.lblLoad_Total.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDist_RF
        '
        Me.lblDist_RF.AutoSize = True
        Me.lblDist_RF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDist_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDist_RF.Location = New System.Drawing.Point(106, 138)
        Me.lblDist_RF.Name = "lblDist_RF"
        Me.lblDist_RF.Size = New System.Drawing.Size(40, 23)
        Me.lblDist_RF.TabIndex = 18
        Me.lblDist_RF.Text = "000.0"
        Me.lblDist_RF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDist_LF
        '
        Me.lblDist_LF.AutoSize = True
        Me.lblDist_LF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDist_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDist_LF.Location = New System.Drawing.Point(106, 111)
        Me.lblDist_LF.Name = "lblDist_LF"
        Me.lblDist_LF.Size = New System.Drawing.Size(40, 24)
        Me.lblDist_LF.TabIndex = 17
        Me.lblDist_LF.Text = "000.0"
        Me.lblDist_LF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDist_RR
        '
        Me.lblDist_RR.AutoSize = True
        Me.lblDist_RR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDist_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDist_RR.Location = New System.Drawing.Point(106, 84)
        Me.lblDist_RR.Name = "lblDist_RR"
        Me.lblDist_RR.Size = New System.Drawing.Size(40, 24)
        Me.lblDist_RR.TabIndex = 16
        Me.lblDist_RR.Text = "000.0"
        Me.lblDist_RR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDist_LR
        '
        Me.lblDist_LR.AutoSize = True
        Me.lblDist_LR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDist_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDist_LR.Location = New System.Drawing.Point(106, 57)
        Me.lblDist_LR.Name = "lblDist_LR"
        Me.lblDist_LR.Size = New System.Drawing.Size(40, 24)
        Me.lblDist_LR.TabIndex = 15
        Me.lblDist_LR.Text = "000.0"
        Me.lblDist_LR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDist_Total
        '
        Me.lblDist_Total.AutoSize = True
        Me.lblDist_Total.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDist_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDist_Total.Location = New System.Drawing.Point(106, 30)
        Me.lblDist_Total.Name = "lblDist_Total"
        Me.lblDist_Total.Size = New System.Drawing.Size(40, 24)
        Me.lblDist_Total.TabIndex = 14
        Me.lblDist_Total.Text = "000.0"
        Me.lblDist_Total.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeg_RF
        '
        Me.lblDeg_RF.AutoSize = True
        Me.lblDeg_RF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeg_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg_RF.Location = New System.Drawing.Point(57, 138)
        Me.lblDeg_RF.Name = "lblDeg_RF"
        Me.lblDeg_RF.Size = New System.Drawing.Size(40, 23)
        Me.lblDeg_RF.TabIndex = 13
        Me.lblDeg_RF.Text = "180"
        Me.lblDeg_RF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeg_LF
        '
        Me.lblDeg_LF.AutoSize = True
        Me.lblDeg_LF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeg_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg_LF.Location = New System.Drawing.Point(57, 111)
        Me.lblDeg_LF.Name = "lblDeg_LF"
        Me.lblDeg_LF.Size = New System.Drawing.Size(40, 24)
        Me.lblDeg_LF.TabIndex = 12
        Me.lblDeg_LF.Text = "180"
        Me.lblDeg_LF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeg_RR
        '
        Me.lblDeg_RR.AutoSize = True
        Me.lblDeg_RR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeg_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg_RR.Location = New System.Drawing.Point(57, 84)
        Me.lblDeg_RR.Name = "lblDeg_RR"
        Me.lblDeg_RR.Size = New System.Drawing.Size(40, 24)
        Me.lblDeg_RR.TabIndex = 11
        Me.lblDeg_RR.Text = "180"
        Me.lblDeg_RR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeg_LR
        '
        Me.lblDeg_LR.AutoSize = True
        Me.lblDeg_LR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeg_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg_LR.Location = New System.Drawing.Point(57, 57)
        Me.lblDeg_LR.Name = "lblDeg_LR"
        Me.lblDeg_LR.Size = New System.Drawing.Size(40, 24)
        Me.lblDeg_LR.TabIndex = 10
        Me.lblDeg_LR.Text = "180"
        Me.lblDeg_LR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeg_Total
        '
        Me.lblDeg_Total.AutoSize = True
        Me.lblDeg_Total.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeg_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg_Total.Location = New System.Drawing.Point(57, 30)
        Me.lblDeg_Total.Name = "lblDeg_Total"
        Me.lblDeg_Total.Size = New System.Drawing.Size(40, 24)
        Me.lblDeg_Total.TabIndex = 9
        Me.lblDeg_Total.Text = "180"
        Me.lblDeg_Total.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCCM
        '
        Me.lblCCM.AutoSize = True
        Me.lblCCM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCM.Location = New System.Drawing.Point(204, 3)
        Me.lblCCM.Name = "lblCCM"
        Me.lblCCM.Size = New System.Drawing.Size(42, 24)
        Me.lblCCM.TabIndex = 8
        Me.lblCCM.Text = "CCM"
        Me.lblCCM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLoad
        '
        Me.lblLoad.AutoSize = True
        Me.lblLoad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoad.Location = New System.Drawing.Point(155, 3)
        Me.lblLoad.Name = "lblLoad"
        Me.lblLoad.Size = New System.Drawing.Size(40, 24)
        Me.lblLoad.TabIndex = 7
        Me.lblLoad.Text = "Load"
        Me.lblLoad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDist
        '
        Me.lblDist.AutoSize = True
        Me.lblDist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDist.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDist.Location = New System.Drawing.Point(106, 3)
        Me.lblDist.Name = "lblDist"
        Me.lblDist.Size = New System.Drawing.Size(40, 24)
        Me.lblDist.TabIndex = 6
        Me.lblDist.Text = "Dist"
        Me.lblDist.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeg
        '
        Me.lblDeg.AutoSize = True
        Me.lblDeg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg.Location = New System.Drawing.Point(57, 3)
        Me.lblDeg.Name = "lblDeg"
        Me.lblDeg.Size = New System.Drawing.Size(40, 24)
        Me.lblDeg.TabIndex = 5
        Me.lblDeg.Text = "Deg"
        Me.lblDeg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRF
        '
        Me.lblRF.AutoSize = True
        Me.lblRF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRF.Location = New System.Drawing.Point(6, 138)
        Me.lblRF.Name = "lblRF"
        Me.lblRF.Size = New System.Drawing.Size(42, 23)
        Me.lblRF.TabIndex = 4
        Me.lblRF.Text = "RF"
        Me.lblRF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLF
        '
        Me.lblLF.AutoSize = True
        Me.lblLF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLF.Location = New System.Drawing.Point(6, 111)
        Me.lblLF.Name = "lblLF"
        Me.lblLF.Size = New System.Drawing.Size(42, 24)
        Me.lblLF.TabIndex = 3
        Me.lblLF.Text = "LF"
        Me.lblLF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRR
        '
        Me.lblRR.AutoSize = True
        Me.lblRR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRR.Location = New System.Drawing.Point(6, 84)
        Me.lblRR.Name = "lblRR"
        Me.lblRR.Size = New System.Drawing.Size(42, 24)
        Me.lblRR.TabIndex = 2
        Me.lblRR.Text = "RR"
        Me.lblRR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLR
        '
        Me.lblLR.AutoSize = True
        Me.lblLR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLR.Location = New System.Drawing.Point(6, 57)
        Me.lblLR.Name = "lblLR"
        Me.lblLR.Size = New System.Drawing.Size(42, 24)
        Me.lblLR.TabIndex = 1
        Me.lblLR.Text = "LR"
        Me.lblLR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.BackColor = System.Drawing.Color.DarkOrange
        Me.lblTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(6, 30)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(42, 24)
        Me.lblTotal.TabIndex = 0
        Me.lblTotal.Text = "Total"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCCM_LR
        '
        Me.lblCCM_LR.AutoSize = True
        Me.lblCCM_LR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCCM_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCM_LR.Location = New System.Drawing.Point(204, 57)
        Me.lblCCM_LR.Name = "lblCCM_LR"
        Me.lblCCM_LR.Size = New System.Drawing.Size(42, 24)
        Me.lblCCM_LR.TabIndex = 25
        Me.lblCCM_LR.Text = "000.0"
        Me.lblCCM_LR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(660, 212)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(267, 202)
        Me.GroupBox7.TabIndex = 8
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Overlay"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Bisque
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.InsetDouble
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.70375!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.82406!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.82406!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.82406!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.82406!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label121, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label122, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label123, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label124, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblOLoad_RF, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblOLoad_LF, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblOLoad_RR, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblOLoad_LR, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblOLoad_Total, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblODist_RF, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblODist_LF, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblODist_RR, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblODist_LR, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblODist_Total, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblODeg_RF, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblODeg_LF, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblODeg_RR, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblODeg_LR, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblODeg_Total, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label140, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label141, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label142, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label143, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label144, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label145, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label146, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label147, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label148, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label149, 4, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(9, 29)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(252, 164)
        Me.TableLayoutPanel1.TabIndex = 12
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.Location = New System.Drawing.Point(204, 138)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(42, 23)
        Me.Label121.TabIndex = 28
        Me.Label121.Text = "NA"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.Location = New System.Drawing.Point(204, 111)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(42, 24)
        Me.Label122.TabIndex = 27
        Me.Label122.Text = "NA"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(204, 84)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(42, 24)
        Me.Label123.TabIndex = 26
        Me.Label123.Text = "NA"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.Location = New System.Drawing.Point(204, 30)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(42, 24)
        Me.Label124.TabIndex = 24
        Me.Label124.Text = "NA"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOLoad_RF
        '
        Me.lblOLoad_RF.AutoSize = True
        Me.lblOLoad_RF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOLoad_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOLoad_RF.Location = New System.Drawing.Point(155, 138)
        Me.lblOLoad_RF.Name = "lblOLoad_RF"
        Me.lblOLoad_RF.Size = New System.Drawing.Size(40, 23)
        Me.lblOLoad_RF.TabIndex = 23
        Me.lblOLoad_RF.Text = "000.0"
        Me.lblOLoad_RF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOLoad_LF
        '
        Me.lblOLoad_LF.AutoSize = True
        Me.lblOLoad_LF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOLoad_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOLoad_LF.Location = New System.Drawing.Point(155, 111)
        Me.lblOLoad_LF.Name = "lblOLoad_LF"
        Me.lblOLoad_LF.Size = New System.Drawing.Size(40, 24)
        Me.lblOLoad_LF.TabIndex = 22
        Me.lblOLoad_LF.Text = "000.0"
        Me.lblOLoad_LF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOLoad_RR
        '
        Me.lblOLoad_RR.AutoSize = True
        Me.lblOLoad_RR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOLoad_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOLoad_RR.Location = New System.Drawing.Point(155, 84)
        Me.lblOLoad_RR.Name = "lblOLoad_RR"
        Me.lblOLoad_RR.Size = New System.Drawing.Size(40, 24)
        Me.lblOLoad_RR.TabIndex = 21
        Me.lblOLoad_RR.Text = "000.0"
        Me.lblOLoad_RR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOLoad_LR
        '
        Me.lblOLoad_LR.AutoSize = True
        Me.lblOLoad_LR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOLoad_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOLoad_LR.Location = New System.Drawing.Point(155, 57)
        Me.lblOLoad_LR.Name = "lblOLoad_LR"
        Me.lblOLoad_LR.Size = New System.Drawing.Size(40, 24)
        Me.lblOLoad_LR.TabIndex = 20
        Me.lblOLoad_LR.Text = "000.0"
        Me.lblOLoad_LR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOLoad_Total
        '
        Me.lblOLoad_Total.AutoSize = True
        Me.lblOLoad_Total.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOLoad_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOLoad_Total.Location = New System.Drawing.Point(155, 30)
        Me.lblOLoad_Total.Name = "lblOLoad_Total"
        Me.lblOLoad_Total.Size = New System.Drawing.Size(40, 24)
        Me.lblOLoad_Total.TabIndex = 19
        Me.lblOLoad_Total.Text = "000.0"
        Me.lblOLoad_Total.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblODist_RF
        '
        Me.lblODist_RF.AutoSize = True
        Me.lblODist_RF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblODist_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblODist_RF.Location = New System.Drawing.Point(106, 138)
        Me.lblODist_RF.Name = "lblODist_RF"
        Me.lblODist_RF.Size = New System.Drawing.Size(40, 23)
        Me.lblODist_RF.TabIndex = 18
        Me.lblODist_RF.Text = "000.0"
        Me.lblODist_RF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblODist_LF
        '
        Me.lblODist_LF.AutoSize = True
        Me.lblODist_LF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblODist_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblODist_LF.Location = New System.Drawing.Point(106, 111)
        Me.lblODist_LF.Name = "lblODist_LF"
        Me.lblODist_LF.Size = New System.Drawing.Size(40, 24)
        Me.lblODist_LF.TabIndex = 17
        Me.lblODist_LF.Text = "000.0"
        Me.lblODist_LF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblODist_RR
        '
        Me.lblODist_RR.AutoSize = True
        Me.lblODist_RR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblODist_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblODist_RR.Location = New System.Drawing.Point(106, 84)
        Me.lblODist_RR.Name = "lblODist_RR"
        Me.lblODist_RR.Size = New System.Drawing.Size(40, 24)
        Me.lblODist_RR.TabIndex = 16
        Me.lblODist_RR.Text = "000.0"
        Me.lblODist_RR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblODist_LR
        '
        Me.lblODist_LR.AutoSize = True
        Me.lblODist_LR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblODist_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblODist_LR.Location = New System.Drawing.Point(106, 57)
        Me.lblODist_LR.Name = "lblODist_LR"
        Me.lblODist_LR.Size = New System.Drawing.Size(40, 24)
        Me.lblODist_LR.TabIndex = 15
        Me.lblODist_LR.Text = "000.0"
        Me.lblODist_LR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblODist_Total
        '
        Me.lblODist_Total.AutoSize = True
        Me.lblODist_Total.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblODist_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblODist_Total.Location = New System.Drawing.Point(106, 30)
        Me.lblODist_Total.Name = "lblODist_Total"
        Me.lblODist_Total.Size = New System.Drawing.Size(40, 24)
        Me.lblODist_Total.TabIndex = 14
        Me.lblODist_Total.Text = "000.0"
        Me.lblODist_Total.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblODeg_RF
        '
        Me.lblODeg_RF.AutoSize = True
        Me.lblODeg_RF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblODeg_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblODeg_RF.Location = New System.Drawing.Point(57, 138)
        Me.lblODeg_RF.Name = "lblODeg_RF"
        Me.lblODeg_RF.Size = New System.Drawing.Size(40, 23)
        Me.lblODeg_RF.TabIndex = 13
        Me.lblODeg_RF.Text = "180"
        Me.lblODeg_RF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblODeg_LF
        '
        Me.lblODeg_LF.AutoSize = True
        Me.lblODeg_LF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblODeg_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblODeg_LF.Location = New System.Drawing.Point(57, 111)
        Me.lblODeg_LF.Name = "lblODeg_LF"
        Me.lblODeg_LF.Size = New System.Drawing.Size(40, 24)
        Me.lblODeg_LF.TabIndex = 12
        Me.lblODeg_LF.Text = "180"
        Me.lblODeg_LF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblODeg_RR
        '
        Me.lblODeg_RR.AutoSize = True
        Me.lblODeg_RR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblODeg_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblODeg_RR.Location = New System.Drawing.Point(57, 84)
        Me.lblODeg_RR.Name = "lblODeg_RR"
        Me.lblODeg_RR.Size = New System.Drawing.Size(40, 24)
        Me.lblODeg_RR.TabIndex = 11
        Me.lblODeg_RR.Text = "180"
        Me.lblODeg_RR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblODeg_LR
        '
        Me.lblODeg_LR.AutoSize = True
        Me.lblODeg_LR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblODeg_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblODeg_LR.Location = New System.Drawing.Point(57, 57)
        Me.lblODeg_LR.Name = "lblODeg_LR"
        Me.lblODeg_LR.Size = New System.Drawing.Size(40, 24)
        Me.lblODeg_LR.TabIndex = 10
        Me.lblODeg_LR.Text = "180"
        Me.lblODeg_LR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblODeg_Total
        '
        Me.lblODeg_Total.AutoSize = True
        Me.lblODeg_Total.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblODeg_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblODeg_Total.Location = New System.Drawing.Point(57, 30)
        Me.lblODeg_Total.Name = "lblODeg_Total"
        Me.lblODeg_Total.Size = New System.Drawing.Size(40, 24)
        Me.lblODeg_Total.TabIndex = 9
        Me.lblODeg_Total.Text = "180"
        Me.lblODeg_Total.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label140.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label140.Location = New System.Drawing.Point(204, 3)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(42, 24)
        Me.Label140.TabIndex = 8
        Me.Label140.Text = "CCM"
        Me.Label140.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label141.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label141.Location = New System.Drawing.Point(155, 3)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(40, 24)
        Me.Label141.TabIndex = 7
        Me.Label141.Text = "Load"
        Me.Label141.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label142.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label142.Location = New System.Drawing.Point(106, 3)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(40, 24)
        Me.Label142.TabIndex = 6
        Me.Label142.Text = "Dist"
        Me.Label142.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label143.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label143.Location = New System.Drawing.Point(57, 3)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(40, 24)
        Me.Label143.TabIndex = 5
        Me.Label143.Text = "Deg"
        Me.Label143.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label144.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label144.Location = New System.Drawing.Point(6, 138)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(42, 23)
        Me.Label144.TabIndex = 4
        Me.Label144.Text = "RF"
        Me.Label144.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label145.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label145.Location = New System.Drawing.Point(6, 111)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(42, 24)
        Me.Label145.TabIndex = 3
        Me.Label145.Text = "LF"
        Me.Label145.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label146.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label146.Location = New System.Drawing.Point(6, 84)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(42, 24)
        Me.Label146.TabIndex = 2
        Me.Label146.Text = "RR"
        Me.Label146.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label147.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label147.Location = New System.Drawing.Point(6, 57)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(42, 24)
        Me.Label147.TabIndex = 1
        Me.Label147.Text = "LR"
        Me.Label147.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label148.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label148.Location = New System.Drawing.Point(6, 30)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(42, 24)
        Me.Label148.TabIndex = 0
        Me.Label148.Text = "Total"
        Me.Label148.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label149.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.Location = New System.Drawing.Point(204, 57)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(42, 24)
        Me.Label149.TabIndex = 25
        Me.Label149.Text = "NA"
        Me.Label149.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdInner)
        Me.GroupBox2.Controls.Add(Me.cmdOuter)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(78, 113)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Slide"
        '
        'cmdInner
        '
        Me.cmdInner.Enabled = False
        Me.cmdInner.Location = New System.Drawing.Point(7, 63)
        Me.cmdInner.Name = "cmdInner"
        Me.cmdInner.Size = New System.Drawing.Size(64, 37)
        Me.cmdInner.TabIndex = 1
        Me.cmdInner.TabStop = False
        Me.cmdInner.Text = "Inner"
        Me.cmdInner.UseVisualStyleBackColor = True
        '
        'cmdOuter
        '
        Me.cmdOuter.Location = New System.Drawing.Point(7, 22)
        Me.cmdOuter.Name = "cmdOuter"
        Me.cmdOuter.Size = New System.Drawing.Size(64, 37)
        Me.cmdOuter.TabIndex = 0
        Me.cmdOuter.TabStop = False
        Me.cmdOuter.Text = "Outer"
        Me.cmdOuter.UseVisualStyleBackColor = True
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Location = New System.Drawing.Point(94, 433)
        Me.HScrollBar1.Maximum = 284
        Me.HScrollBar1.Minimum = 35
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(560, 23)
        Me.HScrollBar1.TabIndex = 7
        Me.HScrollBar1.TabStop = True
        Me.HScrollBar1.Value = 180
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmdAll)
        Me.GroupBox4.Controls.Add(Me.cmdCorner)
        Me.GroupBox4.Controls.Add(Me.cmdRF)
        Me.GroupBox4.Controls.Add(Me.cmdLF)
        Me.GroupBox4.Controls.Add(Me.cmdRR)
        Me.GroupBox4.Controls.Add(Me.cmdLR)
        Me.GroupBox4.Controls.Add(Me.cmdTotal)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(7, 147)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(78, 308)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Misc"
        '
        'cmdAll
        '
        Me.cmdAll.Location = New System.Drawing.Point(7, 63)
        Me.cmdAll.Name = "cmdAll"
        Me.cmdAll.Size = New System.Drawing.Size(64, 37)
        Me.cmdAll.TabIndex = 1
        Me.cmdAll.Text = "All"
        Me.cmdAll.UseVisualStyleBackColor = True
        '
        'cmdCorner
        '
        Me.cmdCorner.Location = New System.Drawing.Point(7, 22)
        Me.cmdCorner.Name = "cmdCorner"
        Me.cmdCorner.Size = New System.Drawing.Size(64, 37)
        Me.cmdCorner.TabIndex = 0
        Me.cmdCorner.Text = "Corner"
        Me.cmdCorner.UseVisualStyleBackColor = True
        '
        'cmdRF
        '
        Me.cmdRF.Location = New System.Drawing.Point(7, 264)
        Me.cmdRF.Name = "cmdRF"
        Me.cmdRF.Size = New System.Drawing.Size(64, 37)
        Me.cmdRF.TabIndex = 6
        Me.cmdRF.Text = "RF"
        Me.cmdRF.UseVisualStyleBackColor = True
        '
        'cmdLF
        '
        Me.cmdLF.Location = New System.Drawing.Point(7, 224)
        Me.cmdLF.Name = "cmdLF"
        Me.cmdLF.Size = New System.Drawing.Size(64, 37)
        Me.cmdLF.TabIndex = 5
        Me.cmdLF.Text = "LF"
        Me.cmdLF.UseVisualStyleBackColor = True
        '
        'cmdRR
        '
        Me.cmdRR.Location = New System.Drawing.Point(7, 184)
        Me.cmdRR.Name = "cmdRR"
        Me.cmdRR.Size = New System.Drawing.Size(64, 37)
        Me.cmdRR.TabIndex = 4
        Me.cmdRR.Text = "RR"
        Me.cmdRR.UseVisualStyleBackColor = True
        '
        'cmdLR
        '
        Me.cmdLR.Location = New System.Drawing.Point(7, 144)
        Me.cmdLR.Name = "cmdLR"
        Me.cmdLR.Size = New System.Drawing.Size(64, 37)
        Me.cmdLR.TabIndex = 3
        Me.cmdLR.Text = "LR"
        Me.cmdLR.UseVisualStyleBackColor = True
        '
        'cmdTotal
        '
        Me.cmdTotal.Location = New System.Drawing.Point(7, 104)
        Me.cmdTotal.Name = "cmdTotal"
        Me.cmdTotal.Size = New System.Drawing.Size(64, 37)
        Me.cmdTotal.TabIndex = 2
        Me.cmdTotal.Text = "Total"
        Me.cmdTotal.UseVisualStyleBackColor = True
        '
        'pbxSignature
        '
        Me.pbxSignature.BackColor = System.Drawing.Color.Black
        Me.pbxSignature.Location = New System.Drawing.Point(94, 6)
        Me.pbxSignature.Name = "pbxSignature"
        Me.pbxSignature.Size = New System.Drawing.Size(560, 420)
        Me.pbxSignature.TabIndex = 0
        Me.pbxSignature.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.SignatureToolStripMenuItem, Me.OverlayToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(939, 24)
        Me.MenuStrip1.TabIndex = 36
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.ToolStripSeparator3, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(104, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'SignatureToolStripMenuItem
        '
        Me.SignatureToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveAsToolStripMenuItem1})
        Me.SignatureToolStripMenuItem.Name = "SignatureToolStripMenuItem"
        Me.SignatureToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.SignatureToolStripMenuItem.Text = "Signature"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'SaveAsToolStripMenuItem1
        '
        Me.SaveAsToolStripMenuItem1.Name = "SaveAsToolStripMenuItem1"
        Me.SaveAsToolStripMenuItem1.Size = New System.Drawing.Size(124, 22)
        Me.SaveAsToolStripMenuItem1.Text = "Save As"
        '
        'OverlayToolStripMenuItem
        '
        Me.OverlayToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem1, Me.ToolStripSeparator1, Me.HideToolStripMenuItem1})
        Me.OverlayToolStripMenuItem.Name = "OverlayToolStripMenuItem"
        Me.OverlayToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.OverlayToolStripMenuItem.Text = "Overlay"
        '
        'OpenToolStripMenuItem1
        '
        Me.OpenToolStripMenuItem1.Name = "OpenToolStripMenuItem1"
        Me.OpenToolStripMenuItem1.Size = New System.Drawing.Size(111, 22)
        Me.OpenToolStripMenuItem1.Text = "Open"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(108, 6)
        '
        'HideToolStripMenuItem1
        '
        Me.HideToolStripMenuItem1.Name = "HideToolStripMenuItem1"
        Me.HideToolStripMenuItem1.Size = New System.Drawing.Size(111, 22)
        Me.HideToolStripMenuItem1.Text = "Hide"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutSignatureViewerToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutSignatureViewerToolStripMenuItem
        '
        Me.AboutSignatureViewerToolStripMenuItem.Name = "AboutSignatureViewerToolStripMenuItem"
        Me.AboutSignatureViewerToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.AboutSignatureViewerToolStripMenuItem.Text = "About Signature Viewer"
        '
        'OpenOverlaySig
        '
        Me.OpenOverlaySig.DefaultExt = "sws"
        Me.OpenOverlaySig.Filter = "Signature files (*.sws; *.sig)|*.sws; *.sig"
        '
        'OpenFile
        '
        Me.OpenFile.DefaultExt = "sws"
        Me.OpenFile.Filter = "Signature files (*.sws; *.sig)|*.sws; *.sig"
        Me.OpenFile.InitialDirectory = "C:\Program Files\Alnolor Integrated Systems\Signature Viewer\Samples"
        Me.OpenFile.ReadOnlyChecked = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "sws"
        Me.SaveFileDialog1.DereferenceLinks = False
        Me.SaveFileDialog1.Filter = "Slimware files (*.sws;)|*.sws;|Signature Files (*.sig)|*.sig"
        Me.SaveFileDialog1.Title = "Save Signature File"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(939, 491)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.pnlSignatures)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Signature Viewer"
        Me.pnlSignatures.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.tblSignatureDetail.ResumeLayout(False)
        Me.tblSignatureDetail.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.pbxSignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region


#End Region

End Class
