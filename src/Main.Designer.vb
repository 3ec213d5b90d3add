<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.tlv = New TSSIFL.UIControl.TListView()
        Me.chFN = New System.Windows.Forms.ColumnHeader()
        Me.chSize = New System.Windows.Forms.ColumnHeader()
        Me.chResult = New System.Windows.Forms.ColumnHeader()
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEmpty = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.gbPath = New System.Windows.Forms.GroupBox()
        Me.tbPath = New System.Windows.Forms.TextBox()
        Me.rbCustomize = New System.Windows.Forms.RadioButton()
        Me.rbSame = New System.Windows.Forms.RadioButton()
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        Me.lProgress = New System.Windows.Forms.Label()
        Me.cmsHelp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiHHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHHome = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHPH = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHTSSI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHLatest = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHRecommend = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHFB = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHTwitter = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHGP = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsLicense = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiLBuy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLInput = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLRetrieve = New System.Windows.Forms.ToolStripMenuItem()
        Me.bViewOutput = New System.Windows.Forms.Button()
        Me.bOpenPDF = New System.Windows.Forms.Button()
        Me.bOpenResult = New System.Windows.Forms.Button()
        Me.bEmpty = New System.Windows.Forms.Button()
        Me.bHelp = New System.Windows.Forms.Button()
        Me.bLicense = New System.Windows.Forms.Button()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.bView = New System.Windows.Forms.Button()
        Me.bSel = New System.Windows.Forms.Button()
        Me.bOpen = New System.Windows.Forms.Button()
        Me.bDo = New System.Windows.Forms.Button()
        Me.cms.SuspendLayout()
        Me.gbPath.SuspendLayout()
        Me.cmsHelp.SuspendLayout()
        Me.cmsLicense.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlv
        '
        Me.tlv.AllowDrop = True
        Me.tlv.BackColor = System.Drawing.SystemColors.Window
        Me.tlv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chFN, Me.chSize, Me.chResult})
        Me.tlv.ContextMenuStrip = Me.cms
        Me.tlv.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlv.FullRowSelect = True
        Me.tlv.GridLines = True
        Me.tlv.HideSelection = False
        Me.tlv.Location = New System.Drawing.Point(10, 61)
        Me.tlv.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tlv.Name = "tlv"
        Me.tlv.Size = New System.Drawing.Size(592, 267)
        Me.tlv.TabIndex = 1
        Me.tlv.UseCompatibleStateImageBehavior = False
        Me.tlv.View = System.Windows.Forms.View.Details
        '
        'chFN
        '
        Me.chFN.Text = "PDF File"
        Me.chFN.Width = 310
        '
        'chSize
        '
        Me.chSize.Text = "Size"
        Me.chSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chResult
        '
        Me.chResult.Text = "Result"
        Me.chResult.Width = 190
        '
        'cms
        '
        Me.cms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAdd, Me.ToolStripMenuItem1, Me.tsmiRemove, Me.tsmiEmpty, Me.ToolStripMenuItem2, Me.tsmiPDF, Me.tsmiOutput})
        Me.cms.Name = "cms"
        Me.cms.Size = New System.Drawing.Size(205, 126)
        '
        'tsmiAdd
        '
        Me.tsmiAdd.Name = "tsmiAdd"
        Me.tsmiAdd.Size = New System.Drawing.Size(204, 22)
        Me.tsmiAdd.Text = "Add PDF Files..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(201, 6)
        '
        'tsmiRemove
        '
        Me.tsmiRemove.Name = "tsmiRemove"
        Me.tsmiRemove.Size = New System.Drawing.Size(204, 22)
        Me.tsmiRemove.Text = "Remove Selected Item(s)"
        '
        'tsmiEmpty
        '
        Me.tsmiEmpty.Name = "tsmiEmpty"
        Me.tsmiEmpty.Size = New System.Drawing.Size(204, 22)
        Me.tsmiEmpty.Text = "Empty Listing"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(201, 6)
        '
        'tsmiPDF
        '
        Me.tsmiPDF.Name = "tsmiPDF"
        Me.tsmiPDF.Size = New System.Drawing.Size(204, 22)
        Me.tsmiPDF.Text = "View PDF File(s)"
        '
        'tsmiOutput
        '
        Me.tsmiOutput.Name = "tsmiOutput"
        Me.tsmiOutput.Size = New System.Drawing.Size(204, 22)
        Me.tsmiOutput.Text = "View Output File(s)"
        '
        'gbPath
        '
        Me.gbPath.Controls.Add(Me.bView)
        Me.gbPath.Controls.Add(Me.tbPath)
        Me.gbPath.Controls.Add(Me.rbCustomize)
        Me.gbPath.Controls.Add(Me.bSel)
        Me.gbPath.Controls.Add(Me.rbSame)
        Me.gbPath.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.gbPath.Location = New System.Drawing.Point(9, 337)
        Me.gbPath.Name = "gbPath"
        Me.gbPath.Size = New System.Drawing.Size(411, 83)
        Me.gbPath.TabIndex = 9
        Me.gbPath.TabStop = False
        Me.gbPath.Text = "Output Path"
        '
        'tbPath
        '
        Me.tbPath.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.tbPath.Location = New System.Drawing.Point(107, 50)
        Me.tbPath.Name = "tbPath"
        Me.tbPath.Size = New System.Drawing.Size(235, 24)
        Me.tbPath.TabIndex = 1
        '
        'rbCustomize
        '
        Me.rbCustomize.AutoSize = True
        Me.rbCustomize.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.rbCustomize.Location = New System.Drawing.Point(9, 52)
        Me.rbCustomize.Name = "rbCustomize"
        Me.rbCustomize.Size = New System.Drawing.Size(89, 21)
        Me.rbCustomize.TabIndex = 0
        Me.rbCustomize.Text = "Customize"
        Me.rbCustomize.UseVisualStyleBackColor = True
        '
        'rbSame
        '
        Me.rbSame.AutoSize = True
        Me.rbSame.Checked = True
        Me.rbSame.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.rbSame.Location = New System.Drawing.Point(9, 20)
        Me.rbSame.Name = "rbSame"
        Me.rbSame.Size = New System.Drawing.Size(323, 21)
        Me.rbSame.TabIndex = 0
        Me.rbSame.TabStop = True
        Me.rbSame.Text = "Saves the converted file(s) in the source path(s)."
        Me.rbSame.UseVisualStyleBackColor = True
        '
        'lProgress
        '
        Me.lProgress.AutoSize = True
        Me.lProgress.BackColor = System.Drawing.Color.Maroon
        Me.lProgress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lProgress.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lProgress.ForeColor = System.Drawing.Color.Lime
        Me.lProgress.Location = New System.Drawing.Point(150, 197)
        Me.lProgress.Name = "lProgress"
        Me.lProgress.Size = New System.Drawing.Size(311, 35)
        Me.lProgress.TabIndex = 134
        Me.lProgress.Text = "Testing, please wait..."
        Me.lProgress.Visible = False
        '
        'cmsHelp
        '
        Me.cmsHelp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiHHelp, Me.tsmiHSupport, Me.ToolStripSeparator1, Me.tsmiHHome, Me.tsmiHPH, Me.tsmiHTSSI, Me.ToolStripSeparator3, Me.tsmiHLatest, Me.tsmiHRecommend, Me.ToolStripSeparator2, Me.tsmiHFB, Me.tsmiHTwitter, Me.tsmiHGP, Me.ToolStripSeparator4, Me.tsmiHAbout})
        Me.cmsHelp.Name = "cms"
        Me.cmsHelp.Size = New System.Drawing.Size(243, 270)
        '
        'tsmiHHelp
        '
        Me.tsmiHHelp.Name = "tsmiHHelp"
        Me.tsmiHHelp.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.tsmiHHelp.Size = New System.Drawing.Size(242, 22)
        Me.tsmiHHelp.Text = "Online Help"
        '
        'tsmiHSupport
        '
        Me.tsmiHSupport.Name = "tsmiHSupport"
        Me.tsmiHSupport.Size = New System.Drawing.Size(242, 22)
        Me.tsmiHSupport.Text = "Request Support"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(239, 6)
        '
        'tsmiHHome
        '
        Me.tsmiHHome.Name = "tsmiHHome"
        Me.tsmiHHome.Size = New System.Drawing.Size(242, 22)
        Me.tsmiHHome.Text = "Product Homepage"
        '
        'tsmiHPH
        '
        Me.tsmiHPH.Name = "tsmiHPH"
        Me.tsmiHPH.Size = New System.Drawing.Size(242, 22)
        Me.tsmiHPH.Text = "PDF Helper Solution Homepage"
        '
        'tsmiHTSSI
        '
        Me.tsmiHTSSI.Name = "tsmiHTSSI"
        Me.tsmiHTSSI.Size = New System.Drawing.Size(242, 22)
        Me.tsmiHTSSI.Text = "Company Homepage"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(239, 6)
        '
        'tsmiHLatest
        '
        Me.tsmiHLatest.Name = "tsmiHLatest"
        Me.tsmiHLatest.Size = New System.Drawing.Size(242, 22)
        Me.tsmiHLatest.Text = "Check Latest Version"
        '
        'tsmiHRecommend
        '
        Me.tsmiHRecommend.Name = "tsmiHRecommend"
        Me.tsmiHRecommend.Size = New System.Drawing.Size(242, 22)
        Me.tsmiHRecommend.Text = "Recommend to Friends"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(239, 6)
        '
        'tsmiHFB
        '
        Me.tsmiHFB.Name = "tsmiHFB"
        Me.tsmiHFB.Size = New System.Drawing.Size(242, 22)
        Me.tsmiHFB.Text = "Find Us on facebook"
        '
        'tsmiHTwitter
        '
        Me.tsmiHTwitter.Name = "tsmiHTwitter"
        Me.tsmiHTwitter.Size = New System.Drawing.Size(242, 22)
        Me.tsmiHTwitter.Text = "Find Us on Twitter"
        '
        'tsmiHGP
        '
        Me.tsmiHGP.Name = "tsmiHGP"
        Me.tsmiHGP.Size = New System.Drawing.Size(242, 22)
        Me.tsmiHGP.Text = "Find Us on Google+"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(239, 6)
        '
        'tsmiHAbout
        '
        Me.tsmiHAbout.Name = "tsmiHAbout"
        Me.tsmiHAbout.Size = New System.Drawing.Size(242, 22)
        Me.tsmiHAbout.Text = "About PDF to HTML"
        '
        'cmsLicense
        '
        Me.cmsLicense.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiLBuy, Me.tsmiLInput, Me.tsmiLRetrieve})
        Me.cmsLicense.Name = "cms"
        Me.cmsLicense.Size = New System.Drawing.Size(181, 70)
        '
        'tsmiLBuy
        '
        Me.tsmiLBuy.Name = "tsmiLBuy"
        Me.tsmiLBuy.Size = New System.Drawing.Size(180, 22)
        Me.tsmiLBuy.Text = "Purchase License"
        '
        'tsmiLInput
        '
        Me.tsmiLInput.Name = "tsmiLInput"
        Me.tsmiLInput.Size = New System.Drawing.Size(180, 22)
        Me.tsmiLInput.Text = "Input License Key"
        '
        'tsmiLRetrieve
        '
        Me.tsmiLRetrieve.Name = "tsmiLRetrieve"
        Me.tsmiLRetrieve.Size = New System.Drawing.Size(180, 22)
        Me.tsmiLRetrieve.Text = "Retrieve License Key"
        '
        'bViewOutput
        '
        Me.bViewOutput.FlatAppearance.BorderSize = 0
        Me.bViewOutput.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bViewOutput.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bViewOutput.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bViewOutput.Image = Global.My.Resources.Resources.view24
        Me.bViewOutput.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bViewOutput.Location = New System.Drawing.Point(385, 15)
        Me.bViewOutput.Name = "bViewOutput"
        Me.bViewOutput.Size = New System.Drawing.Size(155, 30)
        Me.bViewOutput.TabIndex = 137
        Me.bViewOutput.Text = "View Output File(s)"
        Me.bViewOutput.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.bViewOutput, "Views the selected output file(s) <Ctrl+W>.")
        Me.bViewOutput.UseVisualStyleBackColor = True
        '
        'bOpenPDF
        '
        Me.bOpenPDF.BackColor = System.Drawing.SystemColors.Window
        Me.bOpenPDF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bOpenPDF.FlatAppearance.BorderSize = 0
        Me.bOpenPDF.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Window
        Me.bOpenPDF.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Window
        Me.bOpenPDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bOpenPDF.Image = Global.My.Resources.Resources.view16
        Me.bOpenPDF.Location = New System.Drawing.Point(141, 106)
        Me.bOpenPDF.Name = "bOpenPDF"
        Me.bOpenPDF.Size = New System.Drawing.Size(22, 22)
        Me.bOpenPDF.TabIndex = 136
        Me.tt.SetToolTip(Me.bOpenPDF, "Opens this PDF file <Double-click>.")
        Me.bOpenPDF.UseVisualStyleBackColor = False
        Me.bOpenPDF.Visible = False
        '
        'bOpenResult
        '
        Me.bOpenResult.BackColor = System.Drawing.SystemColors.Window
        Me.bOpenResult.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bOpenResult.FlatAppearance.BorderSize = 0
        Me.bOpenResult.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Window
        Me.bOpenResult.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Window
        Me.bOpenResult.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bOpenResult.Image = Global.My.Resources.Resources.view16
        Me.bOpenResult.Location = New System.Drawing.Point(452, 153)
        Me.bOpenResult.Name = "bOpenResult"
        Me.bOpenResult.Size = New System.Drawing.Size(22, 22)
        Me.bOpenResult.TabIndex = 135
        Me.tt.SetToolTip(Me.bOpenResult, "Opens the output file.")
        Me.bOpenResult.UseVisualStyleBackColor = False
        Me.bOpenResult.Visible = False
        '
        'bEmpty
        '
        Me.bEmpty.FlatAppearance.BorderSize = 0
        Me.bEmpty.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bEmpty.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bEmpty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEmpty.Image = Global.My.Resources.Resources.empty24
        Me.bEmpty.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bEmpty.Location = New System.Drawing.Point(293, 15)
        Me.bEmpty.Name = "bEmpty"
        Me.bEmpty.Size = New System.Drawing.Size(83, 30)
        Me.bEmpty.TabIndex = 14
        Me.bEmpty.Text = "Empty"
        Me.bEmpty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.bEmpty, "Empties listing <Ctrl+E>.")
        Me.bEmpty.UseVisualStyleBackColor = True
        '
        'bHelp
        '
        Me.bHelp.FlatAppearance.BorderSize = 0
        Me.bHelp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bHelp.Image = Global.My.Resources.Resources.help24
        Me.bHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bHelp.Location = New System.Drawing.Point(572, 15)
        Me.bHelp.Name = "bHelp"
        Me.bHelp.Size = New System.Drawing.Size(30, 30)
        Me.bHelp.TabIndex = 13
        Me.bHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.bHelp, "Help")
        Me.bHelp.UseVisualStyleBackColor = True
        '
        'bLicense
        '
        Me.bLicense.FlatAppearance.BorderSize = 0
        Me.bLicense.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bLicense.Image = Global.My.Resources.Resources.license24
        Me.bLicense.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bLicense.Location = New System.Drawing.Point(543, 15)
        Me.bLicense.Name = "bLicense"
        Me.bLicense.Size = New System.Drawing.Size(30, 30)
        Me.bLicense.TabIndex = 12
        Me.bLicense.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.bLicense, "License")
        Me.bLicense.UseVisualStyleBackColor = True
        '
        'bRemove
        '
        Me.bRemove.FlatAppearance.BorderSize = 0
        Me.bRemove.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bRemove.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRemove.Image = Global.My.Resources.Resources.remove24
        Me.bRemove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bRemove.Location = New System.Drawing.Point(191, 15)
        Me.bRemove.Name = "bRemove"
        Me.bRemove.Size = New System.Drawing.Size(93, 30)
        Me.bRemove.TabIndex = 10
        Me.bRemove.Text = "Remove"
        Me.bRemove.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.bRemove, "Removes the selected item(s) from listing <Del>.")
        Me.bRemove.UseVisualStyleBackColor = True
        '
        'bView
        '
        Me.bView.AutoSize = True
        Me.bView.FlatAppearance.BorderSize = 0
        Me.bView.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bView.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bView.Image = Global.My.Resources.Resources.view241
        Me.bView.Location = New System.Drawing.Point(372, 44)
        Me.bView.Name = "bView"
        Me.bView.Size = New System.Drawing.Size(30, 30)
        Me.bView.TabIndex = 12
        Me.tt.SetToolTip(Me.bView, "Views current output folder.")
        Me.bView.UseVisualStyleBackColor = True
        '
        'bSel
        '
        Me.bSel.AutoSize = True
        Me.bSel.FlatAppearance.BorderSize = 0
        Me.bSel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bSel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bSel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bSel.Image = Global.My.Resources.Resources.open_folder24
        Me.bSel.Location = New System.Drawing.Point(342, 44)
        Me.bSel.Name = "bSel"
        Me.bSel.Size = New System.Drawing.Size(30, 30)
        Me.bSel.TabIndex = 11
        Me.tt.SetToolTip(Me.bSel, "Selects the output folder.")
        Me.bSel.UseVisualStyleBackColor = True
        '
        'bOpen
        '
        Me.bOpen.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.bOpen.ForeColor = System.Drawing.Color.Firebrick
        Me.bOpen.Image = Global.My.Resources.Resources.add32
        Me.bOpen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bOpen.Location = New System.Drawing.Point(9, 9)
        Me.bOpen.Margin = New System.Windows.Forms.Padding(4)
        Me.bOpen.Name = "bOpen"
        Me.bOpen.Size = New System.Drawing.Size(173, 43)
        Me.bOpen.TabIndex = 4
        Me.bOpen.Text = "Add PDF Files..."
        Me.bOpen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.bOpen, "Adds PDF files to convert <Ctrl+O>.")
        Me.bOpen.UseVisualStyleBackColor = True
        '
        'bDo
        '
        Me.bDo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.bDo.ForeColor = System.Drawing.Color.Firebrick
        Me.bDo.Image = Global.My.Resources.Resources.logo_64
        Me.bDo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bDo.Location = New System.Drawing.Point(429, 337)
        Me.bDo.Margin = New System.Windows.Forms.Padding(4)
        Me.bDo.Name = "bDo"
        Me.bDo.Size = New System.Drawing.Size(173, 83)
        Me.bDo.TabIndex = 3
        Me.bDo.Text = "Convert All"
        Me.bDo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.bDo, "Converts all above PDF files to HTML web pages <F5>.")
        Me.bDo.UseVisualStyleBackColor = True
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(610, 428)
        Me.Controls.Add(Me.bViewOutput)
        Me.Controls.Add(Me.bOpenPDF)
        Me.Controls.Add(Me.bOpenResult)
        Me.Controls.Add(Me.lProgress)
        Me.Controls.Add(Me.bEmpty)
        Me.Controls.Add(Me.bHelp)
        Me.Controls.Add(Me.bLicense)
        Me.Controls.Add(Me.bRemove)
        Me.Controls.Add(Me.gbPath)
        Me.Controls.Add(Me.bOpen)
        Me.Controls.Add(Me.bDo)
        Me.Controls.Add(Me.tlv)
        Me.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PDF to HTML (30 Days Trial Version)"
        Me.cms.ResumeLayout(False)
        Me.gbPath.ResumeLayout(False)
        Me.gbPath.PerformLayout()
        Me.cmsHelp.ResumeLayout(False)
        Me.cmsLicense.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tlv As TSSIFL.UIControl.TListView
    Friend WithEvents chFN As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents chResult As System.Windows.Forms.ColumnHeader
    Friend WithEvents bDo As System.Windows.Forms.Button
    Friend WithEvents bOpen As System.Windows.Forms.Button
    Friend WithEvents gbPath As System.Windows.Forms.GroupBox
    Friend WithEvents rbSame As System.Windows.Forms.RadioButton
    Friend WithEvents rbCustomize As System.Windows.Forms.RadioButton
    Friend WithEvents tbPath As System.Windows.Forms.TextBox
    Friend WithEvents bRemove As System.Windows.Forms.Button
    Friend WithEvents bSel As System.Windows.Forms.Button
    Friend WithEvents bLicense As System.Windows.Forms.Button
    Friend WithEvents bHelp As System.Windows.Forms.Button
    Friend WithEvents bView As System.Windows.Forms.Button
    Friend WithEvents tt As System.Windows.Forms.ToolTip
    Friend WithEvents bEmpty As System.Windows.Forms.Button
    Friend WithEvents lProgress As System.Windows.Forms.Label
    Friend WithEvents bOpenResult As System.Windows.Forms.Button
    Friend WithEvents bOpenPDF As System.Windows.Forms.Button
    Friend WithEvents bViewOutput As System.Windows.Forms.Button
    Friend WithEvents cms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEmpty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiPDF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOutput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsHelp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiHHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHRecommend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHHome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHLatest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsLicense As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiLBuy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLInput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLRetrieve As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHPH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHTSSI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHFB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHTwitter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHGP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator

End Class
