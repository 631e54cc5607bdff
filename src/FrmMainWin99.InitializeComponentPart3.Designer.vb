Partial Class FrmMainWin99
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMainWin99))
		Me.CHILD5CUSTODIAN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CHILD5CUSTODIAN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CHILD5CUSTODIAN.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CHILD5CUSTODIAN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CHILD5CUSTODIAN.Items.AddRange(New Object(){"", "Petitioner", "Respondent"})
		Me.CHILD5CUSTODIAN.Location = New System.Drawing.Point(848, 240)
		Me.CHILD5CUSTODIAN.Name = "CHILD5CUSTODIAN"
		Me.CHILD5CUSTODIAN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CHILD5CUSTODIAN.Size = New System.Drawing.Size(120, 26)
		Me.CHILD5CUSTODIAN.TabIndex = 44
		Me.CHILD4CUSTODIAN.BackColor = System.Drawing.Color.White
		Me.CHILD4CUSTODIAN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CHILD4CUSTODIAN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CHILD4CUSTODIAN.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CHILD4CUSTODIAN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CHILD4CUSTODIAN.Items.AddRange(New Object(){"", "Petitioner", "Respondent"})
		Me.CHILD4CUSTODIAN.Location = New System.Drawing.Point(848, 212)
		Me.CHILD4CUSTODIAN.Name = "CHILD4CUSTODIAN"
		Me.CHILD4CUSTODIAN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CHILD4CUSTODIAN.Size = New System.Drawing.Size(120, 26)
		Me.CHILD4CUSTODIAN.TabIndex = 38
		Me.CHILD3CUSTODIAN.BackColor = System.Drawing.Color.White
		Me.CHILD3CUSTODIAN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CHILD3CUSTODIAN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CHILD3CUSTODIAN.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CHILD3CUSTODIAN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CHILD3CUSTODIAN.Items.AddRange(New Object(){"", "Petitioner", "Respondent"})
		Me.CHILD3CUSTODIAN.Location = New System.Drawing.Point(848, 184)
		Me.CHILD3CUSTODIAN.Name = "CHILD3CUSTODIAN"
		Me.CHILD3CUSTODIAN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CHILD3CUSTODIAN.Size = New System.Drawing.Size(120, 26)
		Me.CHILD3CUSTODIAN.TabIndex = 32
		Me.CHILD2CUSTODIAN.BackColor = System.Drawing.Color.White
		Me.CHILD2CUSTODIAN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CHILD2CUSTODIAN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CHILD2CUSTODIAN.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CHILD2CUSTODIAN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CHILD2CUSTODIAN.Items.AddRange(New Object(){"", "Petitioner", "Respondent"})
		Me.CHILD2CUSTODIAN.Location = New System.Drawing.Point(848, 156)
		Me.CHILD2CUSTODIAN.Name = "CHILD2CUSTODIAN"
		Me.CHILD2CUSTODIAN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CHILD2CUSTODIAN.Size = New System.Drawing.Size(120, 26)
		Me.CHILD2CUSTODIAN.TabIndex = 26
		Me.CHILD1CUSTODIAN.BackColor = System.Drawing.Color.White
		Me.CHILD1CUSTODIAN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CHILD1CUSTODIAN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CHILD1CUSTODIAN.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CHILD1CUSTODIAN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CHILD1CUSTODIAN.Items.AddRange(New Object(){"", "Petitioner", "Respondent"})
		Me.CHILD1CUSTODIAN.Location = New System.Drawing.Point(848, 128)
		Me.CHILD1CUSTODIAN.Name = "CHILD1CUSTODIAN"
		Me.CHILD1CUSTODIAN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CHILD1CUSTODIAN.Size = New System.Drawing.Size(120, 26)
		Me.CHILD1CUSTODIAN.TabIndex = 20
		Me.DADMFA.BackColor = System.Drawing.Color.White
		Me.DADMFA.Cursor = System.Windows.Forms.Cursors.Default
		Me.DADMFA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.DADMFA.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DADMFA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DADMFA.Items.AddRange(New Object(){"Yes", "No"})
		Me.DADMFA.Location = New System.Drawing.Point(786, 408)
		Me.DADMFA.Name = "DADMFA"
		Me.DADMFA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DADMFA.Size = New System.Drawing.Size(67, 26)
		Me.DADMFA.TabIndex = 54
		Me.CHILD1APPDE.BackColor = System.Drawing.Color.White
		Me.CHILD1APPDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CHILD1APPDE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CHILD1APPDE.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CHILD1APPDE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CHILD1APPDE.Items.AddRange(New Object(){"", "Yes", "No"})
		Me.CHILD1APPDE.Location = New System.Drawing.Point(600, 128)
		Me.CHILD1APPDE.Name = "CHILD1APPDE"
		Me.CHILD1APPDE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CHILD1APPDE.Size = New System.Drawing.Size(67, 26)
		Me.CHILD1APPDE.TabIndex = 17
		Me.CHILD2APPDE.BackColor = System.Drawing.Color.White
		Me.CHILD2APPDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CHILD2APPDE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CHILD2APPDE.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CHILD2APPDE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CHILD2APPDE.Items.AddRange(New Object(){"", "Yes", "No"})
		Me.CHILD2APPDE.Location = New System.Drawing.Point(600, 156)
		Me.CHILD2APPDE.Name = "CHILD2APPDE"
		Me.CHILD2APPDE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CHILD2APPDE.Size = New System.Drawing.Size(67, 26)
		Me.CHILD2APPDE.TabIndex = 23
		Me.CHILD3APPDE.BackColor = System.Drawing.Color.White
		Me.CHILD3APPDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CHILD3APPDE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CHILD3APPDE.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CHILD3APPDE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CHILD3APPDE.Items.AddRange(New Object(){"", "Yes", "No"})
		Me.CHILD3APPDE.Location = New System.Drawing.Point(600, 184)
		Me.CHILD3APPDE.Name = "CHILD3APPDE"
		Me.CHILD3APPDE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CHILD3APPDE.Size = New System.Drawing.Size(67, 26)
		Me.CHILD3APPDE.TabIndex = 29
		Me.CHILD4APPDE.BackColor = System.Drawing.Color.White
		Me.CHILD4APPDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CHILD4APPDE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CHILD4APPDE.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CHILD4APPDE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CHILD4APPDE.Items.AddRange(New Object(){"", "Yes", "No"})
		Me.CHILD4APPDE.Location = New System.Drawing.Point(600, 212)
		Me.CHILD4APPDE.Name = "CHILD4APPDE"
		Me.CHILD4APPDE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CHILD4APPDE.Size = New System.Drawing.Size(67, 26)
		Me.CHILD4APPDE.TabIndex = 35
		Me.CHILD5APPDE.BackColor = System.Drawing.Color.White
		Me.CHILD5APPDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CHILD5APPDE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CHILD5APPDE.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CHILD5APPDE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CHILD5APPDE.Items.AddRange(New Object(){"", "Yes", "No"})
		Me.CHILD5APPDE.Location = New System.Drawing.Point(600, 240)
		Me.CHILD5APPDE.Name = "CHILD5APPDE"
		Me.CHILD5APPDE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CHILD5APPDE.Size = New System.Drawing.Size(67, 26)
		Me.CHILD5APPDE.TabIndex = 41
		Me.CHILD6APPDE.BackColor = System.Drawing.Color.White
		Me.CHILD6APPDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CHILD6APPDE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CHILD6APPDE.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CHILD6APPDE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CHILD6APPDE.Items.AddRange(New Object(){"", "Yes", "No"})
		Me.CHILD6APPDE.Location = New System.Drawing.Point(600, 268)
		Me.CHILD6APPDE.Name = "CHILD6APPDE"
		Me.CHILD6APPDE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CHILD6APPDE.Size = New System.Drawing.Size(67, 26)
		Me.CHILD6APPDE.TabIndex = 47
		Me.CHILD6BIRTHDATE.DataSource = Nothing
		Me.CHILD6BIRTHDATE.Location = New System.Drawing.Point(416, 268)
		Me.CHILD6BIRTHDATE.Name = "CHILD6BIRTHDATE"
		Me.CHILD6BIRTHDATE.OcxState = CType(resources.GetObject("CHILD6BIRTHDATE.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD6BIRTHDATE.Size = New System.Drawing.Size(129, 24)
		Me.CHILD6BIRTHDATE.TabIndex = 46
		Me.CHILD5BIRTHDATE.DataSource = Nothing
		Me.CHILD5BIRTHDATE.Location = New System.Drawing.Point(416, 240)
		Me.CHILD5BIRTHDATE.Name = "CHILD5BIRTHDATE"
		Me.CHILD5BIRTHDATE.OcxState = CType(resources.GetObject("CHILD5BIRTHDATE.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD5BIRTHDATE.Size = New System.Drawing.Size(129, 24)
		Me.CHILD5BIRTHDATE.TabIndex = 40
		Me.CHILD4BIRTHDATE.DataSource = Nothing
		Me.CHILD4BIRTHDATE.Location = New System.Drawing.Point(416, 212)
		Me.CHILD4BIRTHDATE.Name = "CHILD4BIRTHDATE"
		Me.CHILD4BIRTHDATE.OcxState = CType(resources.GetObject("CHILD4BIRTHDATE.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD4BIRTHDATE.Size = New System.Drawing.Size(129, 24)
		Me.CHILD4BIRTHDATE.TabIndex = 34
		Me.CHILD3BIRTHDATE.DataSource = Nothing
		Me.CHILD3BIRTHDATE.Location = New System.Drawing.Point(416, 184)
		Me.CHILD3BIRTHDATE.Name = "CHILD3BIRTHDATE"
		Me.CHILD3BIRTHDATE.OcxState = CType(resources.GetObject("CHILD3BIRTHDATE.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD3BIRTHDATE.Size = New System.Drawing.Size(129, 24)
		Me.CHILD3BIRTHDATE.TabIndex = 28
		Me.CHILD2BIRTHDATE.DataSource = Nothing
		Me.CHILD2BIRTHDATE.Location = New System.Drawing.Point(416, 156)
		Me.CHILD2BIRTHDATE.Name = "CHILD2BIRTHDATE"
		Me.CHILD2BIRTHDATE.OcxState = CType(resources.GetObject("CHILD2BIRTHDATE.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD2BIRTHDATE.Size = New System.Drawing.Size(129, 24)
		Me.CHILD2BIRTHDATE.TabIndex = 22
		Me.CHILD1BIRTHDATE.DataSource = Nothing
		Me.CHILD1BIRTHDATE.Location = New System.Drawing.Point(416, 128)
		Me.CHILD1BIRTHDATE.Name = "CHILD1BIRTHDATE"
		Me.CHILD1BIRTHDATE.OcxState = CType(resources.GetObject("CHILD1BIRTHDATE.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD1BIRTHDATE.Size = New System.Drawing.Size(129, 24)
		Me.CHILD1BIRTHDATE.TabIndex = 16
		Me.MOMMFAKIDS.DataSource = Nothing
		Me.MOMMFAKIDS.Location = New System.Drawing.Point(678, 376)
		Me.MOMMFAKIDS.Name = "MOMMFAKIDS"
		Me.MOMMFAKIDS.OcxState = CType(resources.GetObject("MOMMFAKIDS.OcxState"), System.Windows.Forms.AxHost.State)
		Me.MOMMFAKIDS.Size = New System.Drawing.Size(104, 24)
		Me.MOMMFAKIDS.TabIndex = 51
		Me.DADMFAKIDS.DataSource = Nothing
		Me.DADMFAKIDS.Location = New System.Drawing.Point(786, 376)
		Me.DADMFAKIDS.Name = "DADMFAKIDS"
		Me.DADMFAKIDS.OcxState = CType(resources.GetObject("DADMFAKIDS.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DADMFAKIDS.Size = New System.Drawing.Size(104, 24)
		Me.DADMFAKIDS.TabIndex = 52
		Me.CHILD1DAYCAREMOMAMT.DataSource = Nothing
		Me.CHILD1DAYCAREMOMAMT.Location = New System.Drawing.Point(672, 128)
		Me.CHILD1DAYCAREMOMAMT.Name = "CHILD1DAYCAREMOMAMT"
		Me.CHILD1DAYCAREMOMAMT.OcxState = CType(resources.GetObject("CHILD1DAYCAREMOMAMT.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD1DAYCAREMOMAMT.Size = New System.Drawing.Size(86, 24)
		Me.CHILD1DAYCAREMOMAMT.TabIndex = 18
		Me.CHILD2DAYCAREMOMAMT.DataSource = Nothing
		Me.CHILD2DAYCAREMOMAMT.Location = New System.Drawing.Point(672, 156)
		Me.CHILD2DAYCAREMOMAMT.Name = "CHILD2DAYCAREMOMAMT"
		Me.CHILD2DAYCAREMOMAMT.OcxState = CType(resources.GetObject("CHILD2DAYCAREMOMAMT.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD2DAYCAREMOMAMT.Size = New System.Drawing.Size(86, 24)
		Me.CHILD2DAYCAREMOMAMT.TabIndex = 24
		Me.CHILD3DAYCAREMOMAMT.DataSource = Nothing
		Me.CHILD3DAYCAREMOMAMT.Location = New System.Drawing.Point(672, 184)
		Me.CHILD3DAYCAREMOMAMT.Name = "CHILD3DAYCAREMOMAMT"
		Me.CHILD3DAYCAREMOMAMT.OcxState = CType(resources.GetObject("CHILD3DAYCAREMOMAMT.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD3DAYCAREMOMAMT.Size = New System.Drawing.Size(86, 24)
		Me.CHILD3DAYCAREMOMAMT.TabIndex = 30
		Me.CHILD4DAYCAREMOMAMT.DataSource = Nothing
		Me.CHILD4DAYCAREMOMAMT.Location = New System.Drawing.Point(672, 212)
		Me.CHILD4DAYCAREMOMAMT.Name = "CHILD4DAYCAREMOMAMT"
		Me.CHILD4DAYCAREMOMAMT.OcxState = CType(resources.GetObject("CHILD4DAYCAREMOMAMT.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD4DAYCAREMOMAMT.Size = New System.Drawing.Size(86, 24)
		Me.CHILD4DAYCAREMOMAMT.TabIndex = 36
		Me.CHILD5DAYCAREMOMAMT.DataSource = Nothing
		Me.CHILD5DAYCAREMOMAMT.Location = New System.Drawing.Point(672, 240)
		Me.CHILD5DAYCAREMOMAMT.Name = "CHILD5DAYCAREMOMAMT"
		Me.CHILD5DAYCAREMOMAMT.OcxState = CType(resources.GetObject("CHILD5DAYCAREMOMAMT.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD5DAYCAREMOMAMT.Size = New System.Drawing.Size(86, 24)
		Me.CHILD5DAYCAREMOMAMT.TabIndex = 42
		Me.CHILD6DAYCAREMOMAMT.DataSource = Nothing
		Me.CHILD6DAYCAREMOMAMT.Location = New System.Drawing.Point(672, 268)
		Me.CHILD6DAYCAREMOMAMT.Name = "CHILD6DAYCAREMOMAMT"
		Me.CHILD6DAYCAREMOMAMT.OcxState = CType(resources.GetObject("CHILD6DAYCAREMOMAMT.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD6DAYCAREMOMAMT.Size = New System.Drawing.Size(86, 24)
		Me.CHILD6DAYCAREMOMAMT.TabIndex = 48
		Me.CHILD1DAYCAREDADAMT.DataSource = Nothing
		Me.CHILD1DAYCAREDADAMT.Location = New System.Drawing.Point(760, 128)
		Me.CHILD1DAYCAREDADAMT.Name = "CHILD1DAYCAREDADAMT"
		Me.CHILD1DAYCAREDADAMT.OcxState = CType(resources.GetObject("CHILD1DAYCAREDADAMT.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD1DAYCAREDADAMT.Size = New System.Drawing.Size(83, 24)
		Me.CHILD1DAYCAREDADAMT.TabIndex = 19
		Me.CHILD2DAYCAREDADAMT.DataSource = Nothing
		Me.CHILD2DAYCAREDADAMT.Location = New System.Drawing.Point(760, 156)
		Me.CHILD2DAYCAREDADAMT.Name = "CHILD2DAYCAREDADAMT"
		Me.CHILD2DAYCAREDADAMT.OcxState = CType(resources.GetObject("CHILD2DAYCAREDADAMT.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD2DAYCAREDADAMT.Size = New System.Drawing.Size(83, 24)
		Me.CHILD2DAYCAREDADAMT.TabIndex = 25
		Me.CHILD3DAYCAREDADAMT.DataSource = Nothing
		Me.CHILD3DAYCAREDADAMT.Location = New System.Drawing.Point(760, 184)
		Me.CHILD3DAYCAREDADAMT.Name = "CHILD3DAYCAREDADAMT"
		Me.CHILD3DAYCAREDADAMT.OcxState = CType(resources.GetObject("CHILD3DAYCAREDADAMT.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD3DAYCAREDADAMT.Size = New System.Drawing.Size(83, 24)
		Me.CHILD3DAYCAREDADAMT.TabIndex = 31
		Me.CHILD4DAYCAREDADAMT.DataSource = Nothing
		Me.CHILD4DAYCAREDADAMT.Location = New System.Drawing.Point(760, 210)
		Me.CHILD4DAYCAREDADAMT.Name = "CHILD4DAYCAREDADAMT"
		Me.CHILD4DAYCAREDADAMT.OcxState = CType(resources.GetObject("CHILD4DAYCAREDADAMT.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD4DAYCAREDADAMT.Size = New System.Drawing.Size(83, 24)
		Me.CHILD4DAYCAREDADAMT.TabIndex = 37
		Me.CHILD5DAYCAREDADAMT.DataSource = Nothing
		Me.CHILD5DAYCAREDADAMT.Location = New System.Drawing.Point(760, 240)
		Me.CHILD5DAYCAREDADAMT.Name = "CHILD5DAYCAREDADAMT"
		Me.CHILD5DAYCAREDADAMT.OcxState = CType(resources.GetObject("CHILD5DAYCAREDADAMT.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD5DAYCAREDADAMT.Size = New System.Drawing.Size(83, 24)
		Me.CHILD5DAYCAREDADAMT.TabIndex = 43
		Me.CHILD6DAYCAREDADAMT.DataSource = Nothing
		Me.CHILD6DAYCAREDADAMT.Location = New System.Drawing.Point(760, 268)
		Me.CHILD6DAYCAREDADAMT.Name = "CHILD6DAYCAREDADAMT"
		Me.CHILD6DAYCAREDADAMT.OcxState = CType(resources.GetObject("CHILD6DAYCAREDADAMT.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CHILD6DAYCAREDADAMT.Size = New System.Drawing.Size(83, 24)
		Me.CHILD6DAYCAREDADAMT.TabIndex = 49
		Me._CHILDNAME_5.DataSource = Nothing
		Me.CHILDNAME.SetIndex(Me._CHILDNAME_5, CType(5, Short))
		Me._CHILDNAME_5.Location = New System.Drawing.Point(120, 240)
		Me._CHILDNAME_5.Name = "_CHILDNAME_5"
		Me._CHILDNAME_5.OcxState = CType(resources.GetObject("_CHILDNAME_5.OcxState"), System.Windows.Forms.AxHost.State)
		Me._CHILDNAME_5.Size = New System.Drawing.Size(277, 24)
		Me._CHILDNAME_5.TabIndex = 39
		Me._CHILDNAME_4.DataSource = Nothing
		Me.CHILDNAME.SetIndex(Me._CHILDNAME_4, CType(4, Short))
		Me._CHILDNAME_4.Location = New System.Drawing.Point(120, 212)
		Me._CHILDNAME_4.Name = "_CHILDNAME_4"
		Me._CHILDNAME_4.OcxState = CType(resources.GetObject("_CHILDNAME_4.OcxState"), System.Windows.Forms.AxHost.State)
		Me._CHILDNAME_4.Size = New System.Drawing.Size(277, 24)
		Me._CHILDNAME_4.TabIndex = 33
		Me._CHILDNAME_3.DataSource = Nothing
		Me.CHILDNAME.SetIndex(Me._CHILDNAME_3, CType(3, Short))
		Me._CHILDNAME_3.Location = New System.Drawing.Point(120, 184)
		Me._CHILDNAME_3.Name = "_CHILDNAME_3"
		Me._CHILDNAME_3.OcxState = CType(resources.GetObject("_CHILDNAME_3.OcxState"), System.Windows.Forms.AxHost.State)
		Me._CHILDNAME_3.Size = New System.Drawing.Size(277, 24)
		Me._CHILDNAME_3.TabIndex = 27
		Me._CHILDNAME_6.DataSource = Nothing
		Me.CHILDNAME.SetIndex(Me._CHILDNAME_6, CType(6, Short))
		Me._CHILDNAME_6.Location = New System.Drawing.Point(120, 268)
		Me._CHILDNAME_6.Name = "_CHILDNAME_6"
		Me._CHILDNAME_6.OcxState = CType(resources.GetObject("_CHILDNAME_6.OcxState"), System.Windows.Forms.AxHost.State)
		Me._CHILDNAME_6.Size = New System.Drawing.Size(277, 24)
		Me._CHILDNAME_6.TabIndex = 45
		Me._CHILDNAME_2.DataSource = Nothing
		Me.CHILDNAME.SetIndex(Me._CHILDNAME_2, CType(2, Short))
		Me._CHILDNAME_2.Location = New System.Drawing.Point(120, 156)
		Me._CHILDNAME_2.Name = "_CHILDNAME_2"
		Me._CHILDNAME_2.OcxState = CType(resources.GetObject("_CHILDNAME_2.OcxState"), System.Windows.Forms.AxHost.State)
		Me._CHILDNAME_2.Size = New System.Drawing.Size(277, 24)
		Me._CHILDNAME_2.TabIndex = 21
		Me._CHILDNAME_1.DataSource = Nothing
		Me.CHILDNAME.SetIndex(Me._CHILDNAME_1, CType(1, Short))
		Me._CHILDNAME_1.Location = New System.Drawing.Point(120, 128)
		Me._CHILDNAME_1.Name = "_CHILDNAME_1"
		Me._CHILDNAME_1.OcxState = CType(resources.GetObject("_CHILDNAME_1.OcxState"), System.Windows.Forms.AxHost.State)
		Me._CHILDNAME_1.Size = New System.Drawing.Size(277, 24)
		Me._CHILDNAME_1.TabIndex = 15
		Me.MFASUPPORTMOM.DataSource = Nothing
		Me.MFASUPPORTMOM.Location = New System.Drawing.Point(678, 440)
		Me.MFASUPPORTMOM.Name = "MFASUPPORTMOM"
		Me.MFASUPPORTMOM.OcxState = CType(resources.GetObject("MFASUPPORTMOM.OcxState"), System.Windows.Forms.AxHost.State)
		Me.MFASUPPORTMOM.Size = New System.Drawing.Size(104, 24)
		Me.MFASUPPORTMOM.TabIndex = 55
		Me.MFASUPPORTDAD.DataSource = Nothing
		Me.MFASUPPORTDAD.Location = New System.Drawing.Point(786, 440)
		Me.MFASUPPORTDAD.Name = "MFASUPPORTDAD"
		Me.MFASUPPORTDAD.OcxState = CType(resources.GetObject("MFASUPPORTDAD.OcxState"), System.Windows.Forms.AxHost.State)
		Me.MFASUPPORTDAD.Size = New System.Drawing.Size(104, 24)
		Me.MFASUPPORTDAD.TabIndex = 56
		Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage2.Controls.Add(Me.MOMAGI)
		Me._SSTab1_TabPage2.Controls.Add(Me.DADAGI)
		Me._SSTab1_TabPage2.Controls.Add(Me.bNextPage3)
		Me._SSTab1_TabPage2.Controls.Add(Me._Frame1_1)
		Me._SSTab1_TabPage2.Controls.Add(Me.Frame2)
		Me._SSTab1_TabPage2.Controls.Add(Me._Frame1_0)
		Me._SSTab1_TabPage2.Controls.Add(Me.PERIOD)
		Me._SSTab1_TabPage2.Controls.Add(Me._Label25_13)
		Me._SSTab1_TabPage2.Controls.Add(Me._Label25_12)
		Me._SSTab1_TabPage2.Controls.Add(Me._Label25_10)
		Me._SSTab1_TabPage2.Controls.Add(Me._Label25_0)
		Me._SSTab1_TabPage2.Controls.Add(Me._Label25_1)
		Me._SSTab1_TabPage2.Controls.Add(Me._Label25_2)
		Me._SSTab1_TabPage2.Controls.Add(Me._Label25_3)
		Me._SSTab1_TabPage2.Controls.Add(Me._Label25_4)
		Me._SSTab1_TabPage2.Controls.Add(Me._Label25_5)
		Me._SSTab1_TabPage2.Controls.Add(Me._Label25_6)
		Me._SSTab1_TabPage2.Controls.Add(Me._Label25_7)
		Me._SSTab1_TabPage2.Controls.Add(Me._Label25_8)
		Me._SSTab1_TabPage2.Controls.Add(Me._Label25_9)
		Me._SSTab1_TabPage2.Controls.Add(Me._Label25_11)
		Me._SSTab1_TabPage2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 4)
		Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		Me.HelpProvider1.SetShowHelp(Me._SSTab1_TabPage2, True)
		Me._SSTab1_TabPage2.Size = New System.Drawing.Size(977, 519)
		Me._SSTab1_TabPage2.TabIndex = 2
		Me._SSTab1_TabPage2.Text = "Income"
		Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
		Me.MOMAGI.DataSource = Nothing
		Me.MOMAGI.Location = New System.Drawing.Point(376, 400)
		Me.MOMAGI.Name = "MOMAGI"
		Me.MOMAGI.OcxState = CType(resources.GetObject("MOMAGI.OcxState"), System.Windows.Forms.AxHost.State)
		Me.MOMAGI.Size = New System.Drawing.Size(95, 24)
		Me.MOMAGI.TabIndex = 63
		Me.DADAGI.DataSource = Nothing
		Me.DADAGI.Location = New System.Drawing.Point(680, 400)
		Me.DADAGI.Name = "DADAGI"
		Me.DADAGI.OcxState = CType(resources.GetObject("DADAGI.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DADAGI.Size = New System.Drawing.Size(97, 24)
		Me.DADAGI.TabIndex = 68
		Me.bNextPage3.BackColor = System.Drawing.SystemColors.Control
		Me.bNextPage3.Cursor = System.Windows.Forms.Cursors.Default
		Me.bNextPage3.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.bNextPage3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.bNextPage3.Location = New System.Drawing.Point(864, 464)
		Me.bNextPage3.Name = "bNextPage3"
		Me.bNextPage3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.bNextPage3.Size = New System.Drawing.Size(97, 41)
		Me.bNextPage3.TabIndex = 70
		Me.bNextPage3.Text = "Next Page"
		Me.bNextPage3.UseVisualStyleBackColor = False
		Me._Frame1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_1.Controls.Add(Me.DADBUSEXP)
		Me._Frame1_1.Controls.Add(Me.DADSSEGROSS)
		Me._Frame1_1.Controls.Add(Me.DADOTHINCOME)
		Me._Frame1_1.Controls.Add(Me.DADWAGES)
		Me._Frame1_1.Controls.Add(Me.DADTOTINC)
		Me._Frame1_1.Controls.Add(Me.DADNETSEI)
		Me._Frame1_1.Controls.Add(Me.DADTOTSE)
		Me._Frame1_1.Controls.Add(Me.DADHALFSE)
		Me._Frame1_1.Controls.Add(Me._Label55_0)
		Me._Frame1_1.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.SetIndex(Me._Frame1_1, CType(1, Short))
		Me._Frame1_1.Location = New System.Drawing.Point(672, 56)
		Me._Frame1_1.Name = "_Frame1_1"
		Me._Frame1_1.Padding = New System.Windows.Forms.Padding(0)
		Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_1.Size = New System.Drawing.Size(277, 321)
		Me._Frame1_1.TabIndex = 126
		Me._Frame1_1.TabStop = False
		Me._Frame1_1.Text = "Respondent"
		Me.DADBUSEXP.DataSource = Nothing
		Me.DADBUSEXP.Location = New System.Drawing.Point(8, 140)
		Me.DADBUSEXP.Name = "DADBUSEXP"
		Me.DADBUSEXP.OcxState = CType(resources.GetObject("DADBUSEXP.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DADBUSEXP.Size = New System.Drawing.Size(97, 24)
		Me.DADBUSEXP.TabIndex = 67
		Me.DADSSEGROSS.DataSource = Nothing
		Me.DADSSEGROSS.Location = New System.Drawing.Point(100, 104)
		Me.DADSSEGROSS.Name = "DADSSEGROSS"
		Me.DADSSEGROSS.OcxState = CType(resources.GetObject("DADSSEGROSS.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DADSSEGROSS.Size = New System.Drawing.Size(97, 24)
		Me.DADSSEGROSS.TabIndex = 66
		Me.DADOTHINCOME.DataSource = Nothing
		Me.DADOTHINCOME.Location = New System.Drawing.Point(176, 68)
		Me.DADOTHINCOME.Name = "DADOTHINCOME"
		Me.DADOTHINCOME.OcxState = CType(resources.GetObject("DADOTHINCOME.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DADOTHINCOME.Size = New System.Drawing.Size(95, 24)
		Me.DADOTHINCOME.TabIndex = 65
		Me.DADWAGES.DataSource = Nothing
		Me.DADWAGES.Location = New System.Drawing.Point(176, 40)
		Me.DADWAGES.Name = "DADWAGES"
		Me.DADWAGES.OcxState = CType(resources.GetObject("DADWAGES.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DADWAGES.Size = New System.Drawing.Size(95, 24)
		Me.DADWAGES.TabIndex = 64
		Me.DADTOTINC.BackColor = System.Drawing.SystemColors.Control
		Me.DADTOTINC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.DADTOTINC.Cursor = System.Windows.Forms.Cursors.Default
		Me.DADTOTINC.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DADTOTINC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DADTOTINC.Location = New System.Drawing.Point(176, 280)
		Me.DADTOTINC.Name = "DADTOTINC"
		Me.DADTOTINC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DADTOTINC.Size = New System.Drawing.Size(95, 23)
		Me.DADTOTINC.TabIndex = 131
		Me.DADTOTINC.Text = "DADTOTINC"
		Me.DADTOTINC.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.DADNETSEI.BackColor = System.Drawing.SystemColors.Control
		Me.DADNETSEI.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.DADNETSEI.Cursor = System.Windows.Forms.Cursors.Default
		Me.DADNETSEI.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DADNETSEI.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DADNETSEI.Location = New System.Drawing.Point(176, 248)
		Me.DADNETSEI.Name = "DADNETSEI"
		Me.DADNETSEI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DADNETSEI.Size = New System.Drawing.Size(95, 23)
		Me.DADNETSEI.TabIndex = 130
		Me.DADNETSEI.Text = "DADNETSEI"
		Me.DADNETSEI.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.DADTOTSE.BackColor = System.Drawing.SystemColors.Control
		Me.DADTOTSE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.DADTOTSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.DADTOTSE.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DADTOTSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DADTOTSE.Location = New System.Drawing.Point(100, 206)
		Me.DADTOTSE.Name = "DADTOTSE"
		Me.DADTOTSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DADTOTSE.Size = New System.Drawing.Size(97, 23)
		Me.DADTOTSE.TabIndex = 129
		Me.DADTOTSE.Text = "DADTOTSE"
		Me.DADTOTSE.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.DADHALFSE.BackColor = System.Drawing.SystemColors.Control
		Me.DADHALFSE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.DADHALFSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.DADHALFSE.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DADHALFSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DADHALFSE.Location = New System.Drawing.Point(8, 178)
		Me.DADHALFSE.Name = "DADHALFSE"
		Me.DADHALFSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DADHALFSE.Size = New System.Drawing.Size(97, 23)
		Me.DADHALFSE.TabIndex = 128
		Me.DADHALFSE.Text = "DADHALFSE"
		Me.DADHALFSE.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._Label55_0.BackColor = System.Drawing.Color.Green
		Me._Label55_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label55_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label55_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label55.SetIndex(Me._Label55_0, CType(0, Short))
		Me._Label55_0.Location = New System.Drawing.Point(6, 20)
		Me._Label55_0.Name = "_Label55_0"
		Me._Label55_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label55_0.Size = New System.Drawing.Size(275, 5)
		Me._Label55_0.TabIndex = 127
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.EXTENDEDINC)
		Me.Frame2.Controls.Add(Me.Label31)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(48, 424)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(797, 73)
		Me.Frame2.TabIndex = 124
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Extended Income Tables?"
		Me.EXTENDEDINC.BackColor = System.Drawing.SystemColors.Window
		Me.EXTENDEDINC.Cursor = System.Windows.Forms.Cursors.Default
		Me.EXTENDEDINC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.EXTENDEDINC.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.EXTENDEDINC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EXTENDEDINC.Items.AddRange(New Object(){"Yes", "No"})
		Me.EXTENDEDINC.Location = New System.Drawing.Point(656, 32)
		Me.EXTENDEDINC.Name = "EXTENDEDINC"
		Me.EXTENDEDINC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EXTENDEDINC.Size = New System.Drawing.Size(65, 26)
		Me.EXTENDEDINC.TabIndex = 69
		Me.Label31.BackColor = System.Drawing.Color.Transparent
		Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label31.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label31.Location = New System.Drawing.Point(36, 24)
		Me.Label31.Name = "Label31"
		Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label31.Size = New System.Drawing.Size(597, 38)
		Me.Label31.TabIndex = 125
		Me.Label31.Text = "Use extended income formula? (Extensions of the Official Child Support schedules f" & "or combined incomes exceeding $30,000 per month)"
		Me.PERIOD.BackColor = System.Drawing.SystemColors.Window
		Me.PERIOD.Cursor = System.Windows.Forms.Cursors.Default
		Me.PERIOD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.PERIOD.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PERIOD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.PERIOD.Items.AddRange(New Object(){"Annual", "Monthly"})
		Me.PERIOD.Location = New System.Drawing.Point(366, 24)
		Me.PERIOD.Name = "PERIOD"
		Me.PERIOD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PERIOD.Size = New System.Drawing.Size(127, 26)
		Me.PERIOD.TabIndex = 58
		Me._Label25_13.BackColor = System.Drawing.Color.Transparent
		Me._Label25_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label25_13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label25_13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label25.SetIndex(Me._Label25_13, CType(13, Short))
		Me._Label25_13.Location = New System.Drawing.Point(520, 376)
		Me._Label25_13.Name = "_Label25_13"
		Me._Label25_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label25_13.Size = New System.Drawing.Size(295, 18)
		Me._Label25_13.TabIndex = 237
		Me._Label25_13.Text = "Low Income limits might apply - see worksheet"
		Me._Label25_13.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._Label25_12.BackColor = System.Drawing.Color.Transparent
		Me._Label25_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label25_12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label25_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.SetIndex(Me._Label25_12, CType(12, Short))
		Me._Label25_12.Location = New System.Drawing.Point(48, 400)
		Me._Label25_12.Name = "_Label25_12"
		Me._Label25_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label25_12.Size = New System.Drawing.Size(295, 18)
		Me._Label25_12.TabIndex = 236
		Me._Label25_12.Text = "(used only for Child Tax Credit Calculation) "
		Me._Label25_10.BackColor = System.Drawing.Color.Transparent
		Me._Label25_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label25_10.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label25_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.SetIndex(Me._Label25_10, CType(10, Short))
		Me._Label25_10.Location = New System.Drawing.Point(46, 378)
		Me._Label25_10.Name = "_Label25_10"
		Me._Label25_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label25_10.Size = New System.Drawing.Size(262, 18)
		Me._Label25_10.TabIndex = 233
		Me._Label25_10.Text = "ANNUAL Adjusted Gross Income"
		Me._Label25_0.BackColor = System.Drawing.Color.Transparent
		Me._Label25_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label25_0.Font = New System.Drawing.Font("Arial", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label25_0.ForeColor = System.Drawing.Color.Black
		Me.Label25.SetIndex(Me._Label25_0, CType(0, Short))
		Me._Label25_0.Location = New System.Drawing.Point(34, 26)
		Me._Label25_0.Name = "_Label25_0"
		Me._Label25_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label25_0.Size = New System.Drawing.Size(110, 26)
		Me._Label25_0.TabIndex = 181
		Me._Label25_0.Text = "INCOME"
		Me._Label25_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._Label25_1.BackColor = System.Drawing.Color.Transparent
		Me._Label25_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label25_1.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label25_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.SetIndex(Me._Label25_1, CType(1, Short))
		Me._Label25_1.Location = New System.Drawing.Point(48, 85)
		Me._Label25_1.Name = "_Label25_1"
		Me._Label25_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label25_1.Size = New System.Drawing.Size(264, 18)
		Me._Label25_1.TabIndex = 180
		Me._Label25_1.Text = "1)  Wages"
		Me._Label25_2.BackColor = System.Drawing.Color.Transparent
		Me._Label25_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label25_2.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label25_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.SetIndex(Me._Label25_2, CType(2, Short))
		Me._Label25_2.Location = New System.Drawing.Point(48, 116)
		Me._Label25_2.Name = "_Label25_2"
		Me._Label25_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label25_2.Size = New System.Drawing.Size(296, 18)
		Me._Label25_2.TabIndex = 179
		Me._Label25_2.Text = "2)  Other (Dividends, interest, etc.)"
		Me._Label25_3.BackColor = System.Drawing.Color.Transparent
		Me._Label25_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label25_3.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label25_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.SetIndex(Me._Label25_3, CType(3, Short))
		Me._Label25_3.Location = New System.Drawing.Point(48, 148)
		Me._Label25_3.Name = "_Label25_3"
		Me._Label25_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label25_3.Size = New System.Drawing.Size(306, 18)
		Me._Label25_3.TabIndex = 178
		Me._Label25_3.Text = "3)  Self-employment Income (Gross)"
		Me._Label25_4.BackColor = System.Drawing.Color.Transparent
		Me._Label25_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label25_4.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label25_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.SetIndex(Me._Label25_4, CType(4, Short))
		Me._Label25_4.Location = New System.Drawing.Point(72, 172)
		Me._Label25_4.Name = "_Label25_4"
		Me._Label25_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label25_4.Size = New System.Drawing.Size(78, 18)
		Me._Label25_4.TabIndex = 177
		Me._Label25_4.Text = "Less:"
		Me._Label25_5.BackColor = System.Drawing.Color.Transparent
		Me._Label25_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label25_5.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label25_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.SetIndex(Me._Label25_5, CType(5, Short))
		Me._Label25_5.Location = New System.Drawing.Point(86, 196)
		Me._Label25_5.Name = "_Label25_5"
		Me._Label25_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label25_5.Size = New System.Drawing.Size(274, 18)
		Me._Label25_5.TabIndex = 176
		Me._Label25_5.Text = "A)   Reasonable Business Expenses"
		Me._Label25_6.BackColor = System.Drawing.Color.Transparent
		Me._Label25_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label25_6.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label25_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.SetIndex(Me._Label25_6, CType(6, Short))
		Me._Label25_6.Location = New System.Drawing.Point(86, 232)
		Me._Label25_6.Name = "_Label25_6"
		Me._Label25_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label25_6.Size = New System.Drawing.Size(259, 18)
		Me._Label25_6.TabIndex = 175
		Me._Label25_6.Text = "B)   One-half Self-employment Tax"
		Me._Label25_7.BackColor = System.Drawing.Color.Transparent
		Me._Label25_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label25_7.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label25_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.SetIndex(Me._Label25_7, CType(7, Short))
		Me._Label25_7.Location = New System.Drawing.Point(116, 266)
		Me._Label25_7.Name = "_Label25_7"
		Me._Label25_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label25_7.Size = New System.Drawing.Size(231, 18)
		Me._Label25_7.TabIndex = 174
		Me._Label25_7.Text = "Total Self-employment Costs"
		Me._Label25_8.BackColor = System.Drawing.Color.Transparent
		Me._Label25_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label25_8.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label25_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.SetIndex(Me._Label25_8, CType(8, Short))
		Me._Label25_8.Location = New System.Drawing.Point(46, 300)
		Me._Label25_8.Name = "_Label25_8"
		Me._Label25_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label25_8.Size = New System.Drawing.Size(286, 18)
		Me._Label25_8.TabIndex = 173
		Me._Label25_8.Text = "Self-employment Net Income"
		Me._Label25_9.BackColor = System.Drawing.Color.Transparent
		Me._Label25_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label25_9.Font = New System.Drawing.Font("Arial", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label25_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.SetIndex(Me._Label25_9, CType(9, Short))
		Me._Label25_9.Location = New System.Drawing.Point(46, 336)
		Me._Label25_9.Name = "_Label25_9"
		Me._Label25_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label25_9.Size = New System.Drawing.Size(275, 19)
		Me._Label25_9.TabIndex = 172
		Me._Label25_9.Text = "Total Monthly Income"
		Me._Label25_11.BackColor = System.Drawing.Color.Transparent
		Me._Label25_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label25_11.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label25_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.SetIndex(Me._Label25_11, CType(11, Short))
		Me._Label25_11.Location = New System.Drawing.Point(176, 28)
		Me._Label25_11.Name = "_Label25_11"
		Me._Label25_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label25_11.Size = New System.Drawing.Size(178, 18)
		Me._Label25_11.TabIndex = 136
		Me._Label25_11.Text = "Amounts entered are:"
		Me._SSTab1_TabPage3.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage3.Controls.Add(Me._ChildMom_0)
		Me._SSTab1_TabPage3.Controls.Add(Me._Frame3_1)
		Me._SSTab1_TabPage3.Controls.Add(Me.OVERNIGHTS)
		Me._SSTab1_TabPage3.Controls.Add(Me.DADOVERNIGHTS)
		Me._SSTab1_TabPage3.Controls.Add(Me.MOMOVERNIGHTS)
		Me._SSTab1_TabPage3.Controls.Add(Me.Command1)
		Me._SSTab1_TabPage3.Controls.Add(Me.MOMCOHABIT)
		Me._SSTab1_TabPage3.Controls.Add(Me.DADCOHABIT)
		Me._SSTab1_TabPage3.Controls.Add(Me.COHABIT)
		Me._SSTab1_TabPage3.Controls.Add(Me._ChildDAD_0)
		Me._SSTab1_TabPage3.Controls.Add(Me.USEOPTIONALAMT)
		Me._SSTab1_TabPage3.Controls.Add(Me.DADUSEOPTIONALAMT)
		Me._SSTab1_TabPage3.Controls.Add(Me.MOMUSEOPTIONALAMT)
		Me._SSTab1_TabPage3.Controls.Add(Me.bNextPage4)
		Me._SSTab1_TabPage3.Controls.Add(Me._Frame3_0)
		Me._SSTab1_TabPage3.Controls.Add(Me.lblCohabit)
		Me._SSTab1_TabPage3.Controls.Add(Me.VISITPERCENT)
		Me._SSTab1_TabPage3.Controls.Add(Me.VISITADJUST)
		Me._SSTab1_TabPage3.Controls.Add(Me.DADVISITADJUST)
		Me._SSTab1_TabPage3.Controls.Add(Me.DADVISITPERCENT)
		Me._SSTab1_TabPage3.Controls.Add(Me._Label32_13)
		Me._SSTab1_TabPage3.Controls.Add(Me._Label32_12)
		Me._SSTab1_TabPage3.Controls.Add(Me._Label32_0)
		Me._SSTab1_TabPage3.Controls.Add(Me._Label32_1)
		Me._SSTab1_TabPage3.Controls.Add(Me._Label32_2)
		Me._SSTab1_TabPage3.Controls.Add(Me._Label32_3)
		Me._SSTab1_TabPage3.Controls.Add(Me._Label32_5)
		Me._SSTab1_TabPage3.Controls.Add(Me._Label32_6)
		Me._SSTab1_TabPage3.Controls.Add(Me._Label32_7)
		Me._SSTab1_TabPage3.Controls.Add(Me._Label32_8)
		Me._SSTab1_TabPage3.Controls.Add(Me._Label32_9)
		Me._SSTab1_TabPage3.Controls.Add(Me._Label32_10)
		Me._SSTab1_TabPage3.Controls.Add(Me._Label32_11)
		Me._SSTab1_TabPage3.Controls.Add(Me.MOMVISITPERCENT)
		Me._SSTab1_TabPage3.Controls.Add(Me.MOMVISITADJUST)
		Me._SSTab1_TabPage3.Controls.Add(Me._Label32_26)
		Me._SSTab1_TabPage3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 4)
		Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
		Me.HelpProvider1.SetShowHelp(Me._SSTab1_TabPage3, True)
		Me._SSTab1_TabPage3.Size = New System.Drawing.Size(977, 519)
		Me._SSTab1_TabPage3.TabIndex = 3
		Me._SSTab1_TabPage3.Text = "Income Adj."
		Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
		Me._ChildMom_0.BackColor = System.Drawing.SystemColors.Control
		Me._ChildMom_0.Controls.Add(Me.DADSPNEEDSMK)
		Me._ChildMom_0.Controls.Add(Me.DADEXMEDICALMK)
		Me._ChildMom_0.Controls.Add(Me.DADMEDINSMK)
		Me._ChildMom_0.Controls.Add(Me.MOMSPNEEDSMK)
		Me._ChildMom_0.Controls.Add(Me.MOMEXMEDICALMK)
		Me._ChildMom_0.Controls.Add(Me.MOMMEDINSMK)
		Me._ChildMom_0.Controls.Add(Me.Label38)
		Me._ChildMom_0.Controls.Add(Me.Label34)
		Me._ChildMom_0.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._ChildMom_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChildMom.SetIndex(Me._ChildMom_0, CType(0, Short))
		Me._ChildMom_0.Location = New System.Drawing.Point(480, 160)
		Me._ChildMom_0.Name = "_ChildMom_0"
		Me._ChildMom_0.Padding = New System.Windows.Forms.Padding(0)
		Me._ChildMom_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChildMom_0.Size = New System.Drawing.Size(245, 163)
		Me._ChildMom_0.TabIndex = 213
		Me._ChildMom_0.TabStop = False
		Me._ChildMom_0.Text = "Children with Petitioner"
		Me.DADSPNEEDSMK.DataSource = Nothing
		Me.DADSPNEEDSMK.Location = New System.Drawing.Point(132, 102)
		Me.DADSPNEEDSMK.Name = "DADSPNEEDSMK"
		Me.DADSPNEEDSMK.OcxState = CType(resources.GetObject("DADSPNEEDSMK.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DADSPNEEDSMK.Size = New System.Drawing.Size(108, 24)
		Me.DADSPNEEDSMK.TabIndex = 91
		Me.DADEXMEDICALMK.DataSource = Nothing
	End Sub
#End Region 
End Class
