Partial Class FrmMainWin99
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMainWin99))
        Me.Label9.Location = New System.Drawing.Point(150, 274)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(188, 20)
        Me.Label9.TabIndex = 192
        Me.Label9.Text = "Petitioner Name"
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(150, 364)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(188, 20)
        Me.Label8.TabIndex = 193
        Me.Label8.Text = "Division or Courtroom"
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(150, 334)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(188, 20)
        Me.Label7.TabIndex = 194
        Me.Label7.Text = "Case No."
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(150, 218)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(187, 20)
        Me.Label6.TabIndex = 195
        Me.Label6.Text = "Courtline 2 (Optional)"
        Me._Label2_0.AutoSize = True
        Me._Label2_0.BackColor = System.Drawing.Color.Transparent
        Me._Label2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_0.Font = New System.Drawing.Font("Arial", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_0.ForeColor = System.Drawing.Color.Black
        Me.Label2.SetIndex(Me._Label2_0, CType(0, Short))
        Me._Label2_0.Location = New System.Drawing.Point(120, 144)
        Me._Label2_0.Name = "_Label2_0"
        Me._Label2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_0.Size = New System.Drawing.Size(198, 24)
        Me._Label2_0.TabIndex = 113
        Me._Label2_0.Text = "COURT && PARTIES"
        Me._Label2_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(150, 424)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(203, 20)
        Me.Label21.TabIndex = 202
        Me.Label21.Text = "Worksheet Prepared by"
        Me._label1_8.BackColor = System.Drawing.Color.Transparent
        Me._label1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._label1_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label1_8.ForeColor = System.Drawing.Color.Black
        Me.label1.SetIndex(Me._label1_8, CType(8, Short))
        Me._label1_8.Location = New System.Drawing.Point(150, 454)
        Me._label1_8.Name = "_label1_8"
        Me._label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._label1_8.Size = New System.Drawing.Size(215, 26)
        Me._label1_8.TabIndex = 222
        Me._label1_8.Text = "Effective Date for Reports"
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(112, 40)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(97, 72)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 223
        Me.Image1.TabStop = False
        Me._label1_11.AutoSize = True
        Me._label1_11.BackColor = System.Drawing.Color.Transparent
        Me._label1_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._label1_11.Font = New System.Drawing.Font("Arial", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label1_11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.label1.SetIndex(Me._label1_11, CType(11, Short))
        Me._label1_11.Location = New System.Drawing.Point(240, 48)
        Me._label1_11.Name = "_label1_11"
        Me._label1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._label1_11.Size = New System.Drawing.Size(94, 41)
        Me._label1_11.TabIndex = 232
        Me._label1_11.Text = "2025"
        Me._label1_11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._label1_54.BackColor = System.Drawing.SystemColors.Control
        Me._label1_54.Cursor = System.Windows.Forms.Cursors.Default
        Me._label1_54.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label1_54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.label1.SetIndex(Me._label1_54, CType(54, Short))
        Me._label1_54.Location = New System.Drawing.Point(16, 488)
        Me._label1_54.Name = "_label1_54"
        Me._label1_54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._label1_54.Size = New System.Drawing.Size(225, 25)
        Me._label1_54.TabIndex = 235
        Me._label1_54.Text = "Expiration"
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(360, 16)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(400, 119)
        Me.Image2.TabIndex = 236
        Me.Image2.TabStop = False
        Me.FORWHO.BackColor = System.Drawing.SystemColors.Window
        Me.FORWHO.Cursor = System.Windows.Forms.Cursors.Default
        Me.FORWHO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FORWHO.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FORWHO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FORWHO.IntegralHeight = False
        Me.FORWHO.Items.AddRange(New Object() {"Petitioner", "Respondent", "Court", "Other"})
        Me.FORWHO.Location = New System.Drawing.Point(392, 394)
        Me.FORWHO.Name = "FORWHO"
        Me.FORWHO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FORWHO.Size = New System.Drawing.Size(139, 26)
        Me.FORWHO.TabIndex = 8
        Me.bNextPage1.BackColor = System.Drawing.SystemColors.Control
        Me.bNextPage1.Cursor = System.Windows.Forms.Cursors.Default
        Me.bNextPage1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bNextPage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bNextPage1.Location = New System.Drawing.Point(864, 464)
        Me.bNextPage1.Name = "bNextPage1"
        Me.bNextPage1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bNextPage1.Size = New System.Drawing.Size(97, 41)
        Me.bNextPage1.TabIndex = 13
        Me.bNextPage1.Text = "Next Page"
        Me.bNextPage1.UseVisualStyleBackColor = False
        Me.USETODAY.BackColor = System.Drawing.SystemColors.Window
        Me.USETODAY.Cursor = System.Windows.Forms.Cursors.Default
        Me.USETODAY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.USETODAY.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.USETODAY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.USETODAY.IntegralHeight = False
        Me.USETODAY.Items.AddRange(New Object() {"Use Today", "Alternate date"})
        Me.USETODAY.Location = New System.Drawing.Point(392, 454)
        Me.USETODAY.Name = "USETODAY"
        Me.USETODAY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.USETODAY.Size = New System.Drawing.Size(195, 26)
        Me.USETODAY.TabIndex = 11
        Me.Inet1.Enabled = True
        Me.Inet1.Location = New System.Drawing.Point(16, 56)
        Me.Inet1.Name = "Inet1"
        Me.Inet1.OcxState = CType(resources.GetObject("Inet1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Inet1.Size = New System.Drawing.Size(38, 38)
        Me.Inet1.TabIndex = 237
        Me.cmbefile.BackColor = System.Drawing.SystemColors.Window
        Me.cmbefile.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbefile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbefile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbefile.Location = New System.Drawing.Point(880, 432)
        Me.cmbefile.Name = "cmbefile"
        Me.cmbefile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbefile.Size = New System.Drawing.Size(49, 22)
        Me.cmbefile.TabIndex = 234
        Me.cmbefile.TabStop = False
        Me.cmbefile.Text = "Combo1"
        Me.cmbefile.Visible = False
        Me.ASOFDATE.DataSource = Nothing
        Me.ASOFDATE.Location = New System.Drawing.Point(608, 456)
        Me.ASOFDATE.Name = "ASOFDATE"
        Me.ASOFDATE.OcxState = CType(resources.GetObject("ASOFDATE.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ASOFDATE.Size = New System.Drawing.Size(206, 24)
        Me.ASOFDATE.TabIndex = 12
        Me.CASENO.DataSource = Nothing
        Me.CASENO.Location = New System.Drawing.Point(390, 336)
        Me.CASENO.Name = "CASENO"
        Me.CASENO.OcxState = CType(resources.GetObject("CASENO.OcxState"), System.Windows.Forms.AxHost.State)
        Me.CASENO.Size = New System.Drawing.Size(317, 24)
        Me.CASENO.TabIndex = 6
        Me.COURTNO.DataSource = Nothing
        Me.COURTNO.Location = New System.Drawing.Point(390, 366)
        Me.COURTNO.Name = "COURTNO"
        Me.COURTNO.OcxState = CType(resources.GetObject("COURTNO.OcxState"), System.Windows.Forms.AxHost.State)
        Me.COURTNO.Size = New System.Drawing.Size(317, 24)
        Me.COURTNO.TabIndex = 7
        Me.COURTNAME.DataSource = Nothing
        Me.COURTNAME.Location = New System.Drawing.Point(390, 184)
        Me.COURTNAME.Name = "COURTNAME"
        Me.COURTNAME.OcxState = CType(resources.GetObject("COURTNAME.OcxState"), System.Windows.Forms.AxHost.State)
        Me.COURTNAME.Size = New System.Drawing.Size(530, 24)
        Me.COURTNAME.TabIndex = 1
        Me.COURTLINE2.DataSource = Nothing
        Me.COURTLINE2.Location = New System.Drawing.Point(390, 214)
        Me.COURTLINE2.Name = "COURTLINE2"
        Me.COURTLINE2.OcxState = CType(resources.GetObject("COURTLINE2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.COURTLINE2.Size = New System.Drawing.Size(530, 24)
        Me.COURTLINE2.TabIndex = 2
        Me.CAPTIONLINE1.DataSource = Nothing
        Me.CAPTIONLINE1.Location = New System.Drawing.Point(390, 244)
        Me.CAPTIONLINE1.Name = "CAPTIONLINE1"
        Me.CAPTIONLINE1.OcxState = CType(resources.GetObject("CAPTIONLINE1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.CAPTIONLINE1.Size = New System.Drawing.Size(530, 24)
        Me.CAPTIONLINE1.TabIndex = 3
        Me.PETITIONER.DataSource = Nothing
        Me.PETITIONER.Location = New System.Drawing.Point(390, 274)
        Me.PETITIONER.Name = "PETITIONER"
        Me.PETITIONER.OcxState = CType(resources.GetObject("PETITIONER.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PETITIONER.Size = New System.Drawing.Size(530, 24)
        Me.PETITIONER.TabIndex = 4
        Me.RESPONDENT.DataSource = Nothing
        Me.RESPONDENT.Location = New System.Drawing.Point(390, 304)
        Me.RESPONDENT.Name = "RESPONDENT"
        Me.RESPONDENT.OcxState = CType(resources.GetObject("RESPONDENT.OcxState"), System.Windows.Forms.AxHost.State)
        Me.RESPONDENT.Size = New System.Drawing.Size(530, 24)
        Me.RESPONDENT.TabIndex = 5
        Me.OTHERFORWHO.DataSource = Nothing
        Me.OTHERFORWHO.Location = New System.Drawing.Point(552, 394)
        Me.OTHERFORWHO.Name = "OTHERFORWHO"
        Me.OTHERFORWHO.OcxState = CType(resources.GetObject("OTHERFORWHO.OcxState"), System.Windows.Forms.AxHost.State)
        Me.OTHERFORWHO.Size = New System.Drawing.Size(368, 24)
        Me.OTHERFORWHO.TabIndex = 9
        Me.OTHERFORWHO.Visible = False
        Me.ATTORNEYFOR.DataSource = Nothing
        Me.ATTORNEYFOR.Location = New System.Drawing.Point(390, 424)
        Me.ATTORNEYFOR.Name = "ATTORNEYFOR"
        Me.ATTORNEYFOR.OcxState = CType(resources.GetObject("ATTORNEYFOR.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ATTORNEYFOR.Size = New System.Drawing.Size(436, 24)
        Me.ATTORNEYFOR.TabIndex = 10
        Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage1.Controls.Add(Me.Label13)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD2Xold)
        Me._SSTab1_TabPage1.Controls.Add(Me._CHILDAGE_6)
        Me._SSTab1_TabPage1.Controls.Add(Me._CHILDAGE_5)
        Me._SSTab1_TabPage1.Controls.Add(Me._CHILDAGE_4)
        Me._SSTab1_TabPage1.Controls.Add(Me._CHILDAGE_3)
        Me._SSTab1_TabPage1.Controls.Add(Me._CHILDAGE_2)
        Me._SSTab1_TabPage1.Controls.Add(Me._CHILDAGE_1)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD1Xold)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD3Xold)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD4Xold)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD5Xold)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD6Xold)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label37)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label42)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label43)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label44)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label45)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label46)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label35)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label27)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label22)
        Me._SSTab1_TabPage1.Controls.Add(Me.NONRESMFALABEL)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label20)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label19)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label16)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label15)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label14)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label12)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label26)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label56)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label29)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label30)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label33)
        Me._SSTab1_TabPage1.Controls.Add(Me._Label36_0)
        Me._SSTab1_TabPage1.Controls.Add(Me._Label36_1)
        Me._SSTab1_TabPage1.Controls.Add(Me._Label36_2)
        Me._SSTab1_TabPage1.Controls.Add(Me._Label36_3)
        Me._SSTab1_TabPage1.Controls.Add(Me._Label36_4)
        Me._SSTab1_TabPage1.Controls.Add(Me._Label36_5)
        Me._SSTab1_TabPage1.Controls.Add(Me._Label36_6)
        Me._SSTab1_TabPage1.Controls.Add(Me._Label36_7)
        Me._SSTab1_TabPage1.Controls.Add(Me.MOMMFA)
        Me._SSTab1_TabPage1.Controls.Add(Me.bNextPage2)
        Me._SSTab1_TabPage1.Controls.Add(Me.CUSTODIAL_old)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD6CUSTODIAN)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD5CUSTODIAN)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD4CUSTODIAN)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD3CUSTODIAN)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD2CUSTODIAN)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD1CUSTODIAN)
        Me._SSTab1_TabPage1.Controls.Add(Me.DADMFA)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD1APPDE)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD2APPDE)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD3APPDE)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD4APPDE)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD5APPDE)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD6APPDE)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD6BIRTHDATE)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD5BIRTHDATE)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD4BIRTHDATE)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD3BIRTHDATE)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD2BIRTHDATE)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD1BIRTHDATE)
        Me._SSTab1_TabPage1.Controls.Add(Me.MOMMFAKIDS)
        Me._SSTab1_TabPage1.Controls.Add(Me.DADMFAKIDS)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD1DAYCAREMOMAMT)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD2DAYCAREMOMAMT)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD3DAYCAREMOMAMT)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD4DAYCAREMOMAMT)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD5DAYCAREMOMAMT)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD6DAYCAREMOMAMT)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD1DAYCAREDADAMT)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD2DAYCAREDADAMT)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD3DAYCAREDADAMT)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD4DAYCAREDADAMT)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD5DAYCAREDADAMT)
        Me._SSTab1_TabPage1.Controls.Add(Me.CHILD6DAYCAREDADAMT)
        Me._SSTab1_TabPage1.Controls.Add(Me._CHILDNAME_5)
        Me._SSTab1_TabPage1.Controls.Add(Me._CHILDNAME_4)
        Me._SSTab1_TabPage1.Controls.Add(Me._CHILDNAME_3)
        Me._SSTab1_TabPage1.Controls.Add(Me._CHILDNAME_6)
        Me._SSTab1_TabPage1.Controls.Add(Me._CHILDNAME_2)
        Me._SSTab1_TabPage1.Controls.Add(Me._CHILDNAME_1)
        Me._SSTab1_TabPage1.Controls.Add(Me.MFASUPPORTMOM)
        Me._SSTab1_TabPage1.Controls.Add(Me.MFASUPPORTDAD)
        Me._SSTab1_TabPage1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 4)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me.HelpProvider1.SetShowHelp(Me._SSTab1_TabPage1, True)
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(977, 519)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Children"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(24, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(121, 26)
        Me.Label13.TabIndex = 135
        Me.Label13.Tag = "0"
        Me.Label13.Text = "CHILDREN"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CHILD2Xold.BackColor = System.Drawing.SystemColors.Control
        Me.CHILD2Xold.Cursor = System.Windows.Forms.Cursors.Default
        Me.CHILD2Xold.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHILD2Xold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHILD2Xold.Location = New System.Drawing.Point(32, 160)
        Me.CHILD2Xold.Name = "CHILD2Xold"
        Me.CHILD2Xold.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CHILD2Xold.Size = New System.Drawing.Size(15, 17)
        Me.CHILD2Xold.TabIndex = 137
        Me.CHILD2Xold.Text = "S"
        Me.CHILD2Xold.Visible = False
        Me._CHILDAGE_6.BackColor = System.Drawing.SystemColors.Control
        Me._CHILDAGE_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._CHILDAGE_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._CHILDAGE_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CHILDAGE_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHILDAGE.SetIndex(Me._CHILDAGE_6, CType(6, Short))
        Me._CHILDAGE_6.Location = New System.Drawing.Point(555, 268)
        Me._CHILDAGE_6.Name = "_CHILDAGE_6"
        Me._CHILDAGE_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CHILDAGE_6.Size = New System.Drawing.Size(37, 26)
        Me._CHILDAGE_6.TabIndex = 138
        Me._CHILDAGE_6.Text = "CHILD6AGE"
        Me._CHILDAGE_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CHILDAGE_5.BackColor = System.Drawing.SystemColors.Control
        Me._CHILDAGE_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._CHILDAGE_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._CHILDAGE_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CHILDAGE_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHILDAGE.SetIndex(Me._CHILDAGE_5, CType(5, Short))
        Me._CHILDAGE_5.Location = New System.Drawing.Point(555, 240)
        Me._CHILDAGE_5.Name = "_CHILDAGE_5"
        Me._CHILDAGE_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CHILDAGE_5.Size = New System.Drawing.Size(37, 26)
        Me._CHILDAGE_5.TabIndex = 139
        Me._CHILDAGE_5.Text = "CHILD5AGE"
        Me._CHILDAGE_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CHILDAGE_4.BackColor = System.Drawing.SystemColors.Control
        Me._CHILDAGE_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._CHILDAGE_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._CHILDAGE_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CHILDAGE_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHILDAGE.SetIndex(Me._CHILDAGE_4, CType(4, Short))
        Me._CHILDAGE_4.Location = New System.Drawing.Point(555, 212)
        Me._CHILDAGE_4.Name = "_CHILDAGE_4"
        Me._CHILDAGE_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CHILDAGE_4.Size = New System.Drawing.Size(37, 26)
        Me._CHILDAGE_4.TabIndex = 140
        Me._CHILDAGE_4.Text = "CHILD4AGE"
        Me._CHILDAGE_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CHILDAGE_3.BackColor = System.Drawing.SystemColors.Control
        Me._CHILDAGE_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._CHILDAGE_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._CHILDAGE_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CHILDAGE_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHILDAGE.SetIndex(Me._CHILDAGE_3, CType(3, Short))
        Me._CHILDAGE_3.Location = New System.Drawing.Point(555, 184)
        Me._CHILDAGE_3.Name = "_CHILDAGE_3"
        Me._CHILDAGE_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CHILDAGE_3.Size = New System.Drawing.Size(37, 26)
        Me._CHILDAGE_3.TabIndex = 141
        Me._CHILDAGE_3.Text = "CHILD3AGE"
        Me._CHILDAGE_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CHILDAGE_2.BackColor = System.Drawing.SystemColors.Control
        Me._CHILDAGE_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._CHILDAGE_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._CHILDAGE_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CHILDAGE_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHILDAGE.SetIndex(Me._CHILDAGE_2, CType(2, Short))
        Me._CHILDAGE_2.Location = New System.Drawing.Point(555, 156)
        Me._CHILDAGE_2.Name = "_CHILDAGE_2"
        Me._CHILDAGE_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CHILDAGE_2.Size = New System.Drawing.Size(37, 26)
        Me._CHILDAGE_2.TabIndex = 142
        Me._CHILDAGE_2.Text = "CHILD2AGE"
        Me._CHILDAGE_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CHILDAGE_1.BackColor = System.Drawing.SystemColors.Control
        Me._CHILDAGE_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._CHILDAGE_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._CHILDAGE_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CHILDAGE_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHILDAGE.SetIndex(Me._CHILDAGE_1, CType(1, Short))
        Me._CHILDAGE_1.Location = New System.Drawing.Point(555, 128)
        Me._CHILDAGE_1.Name = "_CHILDAGE_1"
        Me._CHILDAGE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CHILDAGE_1.Size = New System.Drawing.Size(37, 26)
        Me._CHILDAGE_1.TabIndex = 143
        Me._CHILDAGE_1.Text = "CHILD1AGE"
        Me._CHILDAGE_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CHILD1Xold.BackColor = System.Drawing.SystemColors.Control
        Me.CHILD1Xold.Cursor = System.Windows.Forms.Cursors.Default
        Me.CHILD1Xold.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHILD1Xold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHILD1Xold.Location = New System.Drawing.Point(32, 132)
        Me.CHILD1Xold.Name = "CHILD1Xold"
        Me.CHILD1Xold.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CHILD1Xold.Size = New System.Drawing.Size(15, 17)
        Me.CHILD1Xold.TabIndex = 144
        Me.CHILD1Xold.Text = "S"
        Me.CHILD1Xold.Visible = False
        Me.CHILD3Xold.BackColor = System.Drawing.SystemColors.Control
        Me.CHILD3Xold.Cursor = System.Windows.Forms.Cursors.Default
        Me.CHILD3Xold.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHILD3Xold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHILD3Xold.Location = New System.Drawing.Point(32, 188)
        Me.CHILD3Xold.Name = "CHILD3Xold"
        Me.CHILD3Xold.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CHILD3Xold.Size = New System.Drawing.Size(15, 17)
        Me.CHILD3Xold.TabIndex = 145
        Me.CHILD3Xold.Text = "S"
        Me.CHILD3Xold.Visible = False
        Me.CHILD4Xold.BackColor = System.Drawing.SystemColors.Control
        Me.CHILD4Xold.Cursor = System.Windows.Forms.Cursors.Default
        Me.CHILD4Xold.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHILD4Xold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHILD4Xold.Location = New System.Drawing.Point(32, 216)
        Me.CHILD4Xold.Name = "CHILD4Xold"
        Me.CHILD4Xold.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CHILD4Xold.Size = New System.Drawing.Size(15, 17)
        Me.CHILD4Xold.TabIndex = 146
        Me.CHILD4Xold.Text = "S"
        Me.CHILD4Xold.Visible = False
        Me.CHILD5Xold.BackColor = System.Drawing.SystemColors.Control
        Me.CHILD5Xold.Cursor = System.Windows.Forms.Cursors.Default
        Me.CHILD5Xold.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHILD5Xold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHILD5Xold.Location = New System.Drawing.Point(32, 244)
        Me.CHILD5Xold.Name = "CHILD5Xold"
        Me.CHILD5Xold.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CHILD5Xold.Size = New System.Drawing.Size(15, 17)
        Me.CHILD5Xold.TabIndex = 147
        Me.CHILD5Xold.Text = "S"
        Me.CHILD5Xold.Visible = False
        Me.CHILD6Xold.BackColor = System.Drawing.SystemColors.Control
        Me.CHILD6Xold.Cursor = System.Windows.Forms.Cursors.Default
        Me.CHILD6Xold.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHILD6Xold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHILD6Xold.Location = New System.Drawing.Point(32, 272)
        Me.CHILD6Xold.Name = "CHILD6Xold"
        Me.CHILD6Xold.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CHILD6Xold.Size = New System.Drawing.Size(15, 17)
        Me.CHILD6Xold.TabIndex = 148
        Me.CHILD6Xold.Text = "S"
        Me.CHILD6Xold.Visible = False
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(80, 134)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(16, 17)
        Me.Label37.TabIndex = 149
        Me.Label37.Text = "1"
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(80, 160)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(16, 17)
        Me.Label42.TabIndex = 150
        Me.Label42.Text = "2"
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(80, 188)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(16, 17)
        Me.Label43.TabIndex = 151
        Me.Label43.Text = "3"
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(80, 214)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(16, 17)
        Me.Label44.TabIndex = 152
        Me.Label44.Text = "4"
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(80, 242)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(16, 17)
        Me.Label45.TabIndex = 153
        Me.Label45.Text = "5"
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(80, 272)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(16, 17)
        Me.Label46.TabIndex = 154
        Me.Label46.Text = "6"
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(32, 296)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(421, 16)
        Me.Label35.TabIndex = 157
        Me.Label35.Text = "(S=Counted as a supported child on this worksheet)"
        Me.Label35.Visible = False
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(45, 440)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(541, 18)
        Me.Label27.TabIndex = 171
        Me.Label27.Text = "Child support received for those other children:"
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(45, 410)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(541, 18)
        Me.Label22.TabIndex = 182
        Me.Label22.Text = "Calculate NON-CUSTODIAL OFFSET for other children?"
        Me.NONRESMFALABEL.BackColor = System.Drawing.Color.Transparent
        Me.NONRESMFALABEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.NONRESMFALABEL.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NONRESMFALABEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NONRESMFALABEL.Location = New System.Drawing.Point(32, 376)
        Me.NONRESMFALABEL.Name = "NONRESMFALABEL"
        Me.NONRESMFALABEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NONRESMFALABEL.Size = New System.Drawing.Size(638, 18)
        Me.NONRESMFALABEL.TabIndex = 183
        Me.NONRESMFALABEL.Text = "Of how many OTHER children does each parent have primary custody? (0-6)"
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(32, 344)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(260, 22)
        Me.Label20.TabIndex = 184
        Me.Label20.Text = "Children NOT on this worksheet"
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(32, 64)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(249, 22)
        Me.Label19.TabIndex = 185
        Me.Label19.Text = "Children on this worksheet"
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(560, 107)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(41, 16)
        Me.Label16.TabIndex = 186
        Me.Label16.Text = "Age"
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(424, 91)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(105, 34)
        Me.Label15.TabIndex = 187
        Me.Label15.Text = "Birthdate (MM/DD/YYYY)"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(120, 107)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(61, 16)
        Me.Label14.TabIndex = 188
        Me.Label14.Text = "Name"
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(248, 62)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(111, 23)
        Me.Label12.TabIndex = 201
        Me.Label12.Text = "Residency"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label12.Visible = False
        Me.Label26.BackColor = System.Drawing.SystemColors.Menu
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(296, 91)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(101, 33)
        Me.Label26.TabIndex = 203
        Me.Label26.Text = "Click ... to delete child "
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label56.BackColor = System.Drawing.SystemColors.Control
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(856, 107)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(102, 16)
        Me.Label56.TabIndex = 205
        Me.Label56.Text = "Resides with"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(621, 344)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(126, 20)
        Me.Label29.TabIndex = 207
        Me.Label29.Text = "Petitioner"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(786, 344)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(120, 20)
        Me.Label30.TabIndex = 208
        Me.Label30.Text = "Respondent"
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(32, 84)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(118, 16)
        Me.Label33.TabIndex = 218
        Me.Label33.Text = "Split Custody"
        Me.Label33.Visible = False
        Me._Label36_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.SetIndex(Me._Label36_0, CType(0, Short))
        Me._Label36_0.Location = New System.Drawing.Point(856, 88)
        Me._Label36_0.Name = "_Label36_0"
        Me._Label36_0.Size = New System.Drawing.Size(102, 16)
        Me._Label36_0.Text = "Custodian"
        Me._Label36_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label36_0.Visible = False
        Me._Label36_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label36_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label36_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label36_1.ForeColor = System.Drawing.Color.Black
        Me.Label36.SetIndex(Me._Label36_1, CType(1, Short))
        Me._Label36_1.Location = New System.Drawing.Point(672, 88)
        Me._Label36_1.Name = "_Label36_1"
        Me._Label36_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label36_1.Size = New System.Drawing.Size(182, 16)
        Me._Label36_1.TabIndex = 223
        Me._Label36_1.Text = "Monthly Daycare Paid By:"
        Me._Label36_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label36_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label36_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label36_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label36_2.ForeColor = System.Drawing.Color.Black
        Me.Label36.SetIndex(Me._Label36_2, CType(2, Short))
        Me._Label36_2.Location = New System.Drawing.Point(760, 107)
        Me._Label36_2.Name = "_Label36_2"
        Me._Label36_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label36_2.Size = New System.Drawing.Size(83, 17)
        Me._Label36_2.TabIndex = 224
        Me._Label36_2.Text = "Respondent"
        Me._Label36_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label36_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label36_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label36_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label36_3.ForeColor = System.Drawing.Color.Black
        Me.Label36.SetIndex(Me._Label36_3, CType(3, Short))
        Me._Label36_3.Location = New System.Drawing.Point(672, 107)
        Me._Label36_3.Name = "_Label36_3"
        Me._Label36_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label36_3.Size = New System.Drawing.Size(86, 16)
        Me._Label36_3.TabIndex = 225
        Me._Label36_3.Text = "Petitioner"
        Me._Label36_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label36_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label36_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label36_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label36_4.ForeColor = System.Drawing.Color.Black
        Me.Label36.SetIndex(Me._Label36_4, CType(4, Short))
        Me._Label36_4.Location = New System.Drawing.Point(600, 91)
        Me._Label36_4.Name = "_Label36_4"
        Me._Label36_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label36_4.Size = New System.Drawing.Size(70, 34)
        Me._Label36_4.TabIndex = 226
        Me._Label36_4.Text = "Is Child Disabled?"
        Me._Label36_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label36_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label36_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label36_5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label36_5.ForeColor = System.Drawing.Color.Black
        Me.Label36.SetIndex(Me._Label36_5, CType(5, Short))
        Me._Label36_5.Location = New System.Drawing.Point(690, 304)
        Me._Label36_5.Name = "_Label36_5"
        Me._Label36_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label36_5.Size = New System.Drawing.Size(62, 24)
        Me._Label36_5.TabIndex = 227
        Me._Label36_5.Text = "0"
        Me._Label36_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._Label36_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label36_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label36_6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label36_6.ForeColor = System.Drawing.Color.Black
        Me.Label36.SetIndex(Me._Label36_6, CType(6, Short))
        Me._Label36_6.Location = New System.Drawing.Point(770, 304)
        Me._Label36_6.Name = "_Label36_6"
        Me._Label36_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label36_6.Size = New System.Drawing.Size(70, 24)
        Me._Label36_6.TabIndex = 228
        Me._Label36_6.Text = "0"
        Me._Label36_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._Label36_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label36_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label36_7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label36_7.ForeColor = System.Drawing.Color.Black
        Me.Label36.SetIndex(Me._Label36_7, CType(7, Short))
        Me._Label36_7.Location = New System.Drawing.Point(504, 304)
        Me._Label36_7.Name = "_Label36_7"
        Me._Label36_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label36_7.Size = New System.Drawing.Size(166, 24)
        Me._Label36_7.TabIndex = 229
        Me._Label36_7.Text = "Daycare cost totals:"
        Me._Label36_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.MOMMFA.BackColor = System.Drawing.Color.White
        Me.MOMMFA.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOMMFA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MOMMFA.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MOMMFA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MOMMFA.Items.AddRange(New Object() {"Yes", "No"})
        Me.MOMMFA.Location = New System.Drawing.Point(678, 408)
        Me.MOMMFA.Name = "MOMMFA"
        Me.MOMMFA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MOMMFA.Size = New System.Drawing.Size(67, 26)
        Me.MOMMFA.TabIndex = 53
        Me.bNextPage2.BackColor = System.Drawing.SystemColors.Control
        Me.bNextPage2.Cursor = System.Windows.Forms.Cursors.Default
        Me.bNextPage2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bNextPage2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bNextPage2.Location = New System.Drawing.Point(864, 464)
        Me.bNextPage2.Name = "bNextPage2"
        Me.bNextPage2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bNextPage2.Size = New System.Drawing.Size(97, 41)
        Me.bNextPage2.TabIndex = 57
        Me.bNextPage2.Text = "Next Page"
        Me.bNextPage2.UseVisualStyleBackColor = False
        Me.CUSTODIAL_old.BackColor = System.Drawing.Color.White
        Me.CUSTODIAL_old.Cursor = System.Windows.Forms.Cursors.Default
        Me.CUSTODIAL_old.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CUSTODIAL_old.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CUSTODIAL_old.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CUSTODIAL_old.Items.AddRange(New Object() {"Mother", "Father", "Split Custody"})
        Me.CUSTODIAL_old.Location = New System.Drawing.Point(376, 56)
        Me.CUSTODIAL_old.Name = "CUSTODIAL_old"
        Me.CUSTODIAL_old.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CUSTODIAL_old.Size = New System.Drawing.Size(169, 26)
        Me.CUSTODIAL_old.TabIndex = 14
        Me.CUSTODIAL_old.Visible = False
        Me.CHILD6CUSTODIAN.BackColor = System.Drawing.Color.White
        Me.CHILD6CUSTODIAN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CHILD6CUSTODIAN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CHILD6CUSTODIAN.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHILD6CUSTODIAN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CHILD6CUSTODIAN.Items.AddRange(New Object() {"", "Petitioner", "Respondent"})
        Me.CHILD6CUSTODIAN.Location = New System.Drawing.Point(848, 268)
        Me.CHILD6CUSTODIAN.Name = "CHILD6CUSTODIAN"
        Me.CHILD6CUSTODIAN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CHILD6CUSTODIAN.Size = New System.Drawing.Size(120, 26)
        Me.CHILD6CUSTODIAN.TabIndex = 50
        Me.CHILD5CUSTODIAN.BackColor = System.Drawing.Color.White
    End Sub
#End Region
End Class
