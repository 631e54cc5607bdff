Partial Class FrmMainWin99
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMainWin99))
        Me.SNEAKPEEK.Name = "SNEAKPEEK"
        Me.SNEAKPEEK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SNEAKPEEK.Size = New System.Drawing.Size(768, 20)
        Me.SNEAKPEEK.TabIndex = 231
        Me.SNEAKPEEK.Text = "Support Obligation: "
        Me.SNEAKPEEK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(0, 26)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(57, 20)
        Me.Label18.TabIndex = 206
        Me.Label18.Text = "Mother"
        Me.ActiveResizerDotNet1.BackgroundImage = CType(resources.GetObject("ActiveResizerDotNet1.BackgroundImage"), System.Drawing.Image)
        Me.ActiveResizerDotNet1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ActiveResizerDotNet1.Location = New System.Drawing.Point(4, 637)
        Me.ActiveResizerDotNet1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ActiveResizerDotNet1.Name = "ActiveResizerDotNet1"
        Me.ActiveResizerDotNet1.ScreenHeightDesignTime = 1440
        Me.ActiveResizerDotNet1.ScreenWidthDesignTime = 2560
        Me.ActiveResizerDotNet1.Size = New System.Drawing.Size(34, 22)
        Me.ActiveResizerDotNet1.TabIndex = 238
        Me.ActiveResizerDotNet1.Visible = False
        Me.Toolbar1.Controls.Add(Me.ImageList2)
        Me.Toolbar1.Controls.Add(Me.ImageListOLD)
        Me.Toolbar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Toolbar1.Location = New System.Drawing.Point(0, 24)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.OcxState = CType(resources.GetObject("Toolbar1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Toolbar1.Size = New System.Drawing.Size(990, 28)
        Me.Toolbar1.TabIndex = 0
        Me.Toolbar1.Buttons.Add(, , "New")
        Me.Toolbar1.Buttons.Add(, , "Open")
        Me.Toolbar1.Buttons.Add(, , "Save")
        Me.Toolbar1.Buttons.Add(, , "Save As")
        Me.Toolbar1.Buttons.Add(, , "Print Preview")
        Me.Toolbar1.Buttons.Add(, , "Print")
        Me.Toolbar1.Buttons.Add(, , "View Obligation")
        Me.Toolbar1.Buttons.Add(, , "Page Setup")
        Me.ImageList2.Enabled = True
        Me.ImageList2.Location = New System.Drawing.Point(0, 0)
        Me.ImageList2.Name = "ImageList2"
        Me.ImageList2.OcxState = CType(resources.GetObject("ImageList2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ImageList2.Size = New System.Drawing.Size(38, 38)
        Me.ImageList2.TabIndex = 1
        Me.ImageListOLD.Enabled = True
        Me.ImageListOLD.Location = New System.Drawing.Point(272, 0)
        Me.ImageListOLD.Name = "ImageListOLD"
        Me.ImageListOLD.OcxState = CType(resources.GetObject("ImageListOLD.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ImageListOLD.Size = New System.Drawing.Size(38, 38)
        Me.ImageListOLD.TabIndex = 2
        Me.SNEAKPEEKold.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SNEAKPEEKold.Location = New System.Drawing.Point(0, 656)
        Me.SNEAKPEEKold.Name = "SNEAKPEEKold"
        Me.SNEAKPEEKold.OcxState = CType(resources.GetObject("SNEAKPEEKold.OcxState"), System.Windows.Forms.AxHost.State)
        Me.SNEAKPEEKold.Size = New System.Drawing.Size(990, 3)
        Me.SNEAKPEEKold.TabIndex = 112
        Me.F1BookMO.Location = New System.Drawing.Point(12, 85)
        Me.F1BookMO.Name = "F1BookMO"
        Me.F1BookMO.OcxState = CType(resources.GetObject("F1BookMO.OcxState"), System.Windows.Forms.AxHost.State)
        Me.F1BookMO.Size = New System.Drawing.Size(961, 473)
        Me.F1BookMO.TabIndex = 233
        Me.F1BookMO.Visible = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(990, 659)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.ActiveResizerDotNet1)
        Me.Controls.Add(Me.SNEAKPEEKold)
        Me.Controls.Add(Me.SNEAKPEEK)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.F1BookMO)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(21, 91)
        Me.Name = "FrmMainWin99"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "NOT visible in Kansas program!"
        Me.Text = "Missouri Child Support Calculator"
        Me._Frame1_0.ResumeLayout(False)
        CType(Me.MOMBUSEXP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MOMSSEGROSS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MOMOTHINCOME, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MOMWAGES, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage0.PerformLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Inet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ASOFDATE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CASENO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COURTNO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COURTNAME, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COURTLINE2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CAPTIONLINE1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PETITIONER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RESPONDENT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OTHERFORWHO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ATTORNEYFOR, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        CType(Me.CHILD6BIRTHDATE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILD5BIRTHDATE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILD4BIRTHDATE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILD3BIRTHDATE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILD2BIRTHDATE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILD1BIRTHDATE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MOMMFAKIDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DADMFAKIDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILD1DAYCAREMOMAMT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILD2DAYCAREMOMAMT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILD3DAYCAREMOMAMT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILD4DAYCAREMOMAMT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILD5DAYCAREMOMAMT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILD6DAYCAREMOMAMT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILD1DAYCAREDADAMT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILD2DAYCAREDADAMT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILD3DAYCAREDADAMT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILD4DAYCAREDADAMT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILD5DAYCAREDADAMT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILD6DAYCAREDADAMT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._CHILDNAME_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._CHILDNAME_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._CHILDNAME_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._CHILDNAME_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._CHILDNAME_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._CHILDNAME_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MFASUPPORTMOM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MFASUPPORTDAD, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        CType(Me.MOMAGI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DADAGI, System.ComponentModel.ISupportInitialize).EndInit()
        Me._Frame1_1.ResumeLayout(False)
        CType(Me.DADBUSEXP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DADSSEGROSS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DADOTHINCOME, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DADWAGES, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._SSTab1_TabPage3.PerformLayout()
        Me._ChildMom_0.ResumeLayout(False)
        CType(Me.DADSPNEEDSMK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DADEXMEDICALMK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DADMEDINSMK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MOMSPNEEDSMK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MOMEXMEDICALMK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MOMMEDINSMK, System.ComponentModel.ISupportInitialize).EndInit()
        Me._Frame3_1.ResumeLayout(False)
        CType(Me.MAINTDAD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DADSPNEEDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DADEXMEDICAL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DADMEDINS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OTHERMAINTDAD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DADOTHCS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OVERNIGHTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DADOVERNIGHTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MOMOVERNIGHTS, System.ComponentModel.ISupportInitialize).EndInit()
        Me._ChildDAD_0.ResumeLayout(False)
        CType(Me.DADSPNEEDSDK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DADEXMEDICALDK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DADMEDINSDK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MOMSPNEEDSDK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MOMEXMEDICALDK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MOMMEDINSDK, System.ComponentModel.ISupportInitialize).EndInit()
        Me._Frame3_0.ResumeLayout(False)
        CType(Me.MOMSPNEEDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MOMEXMEDICAL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MOMMEDINS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OTHERMAINTMOM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MAINTMOM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MOMOTHCS, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage4.ResumeLayout(False)
        Me.TBeVALUATION.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        CType(Me.DisplayF1Book, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILDAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHILDNAME, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChildDAD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChildMom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuHelpAbout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuPrtWorksheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuPurchaseMethod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuseparator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.oViewName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Toolbar1.ResumeLayout(False)
        CType(Me.ImageList2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageListOLD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SNEAKPEEKold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F1BookMO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
