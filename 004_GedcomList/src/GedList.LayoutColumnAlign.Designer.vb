Partial Class GedList
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlColLiRe As System.Windows.Forms.Panel
    Friend WithEvents rdbColRe As System.Windows.Forms.RadioButton
    Friend WithEvents rdbColLi As System.Windows.Forms.RadioButton
    Friend WithEvents lblColLiRe As System.Windows.Forms.Label
    Friend WithEvents chkCopyR As System.Windows.Forms.CheckBox
    Friend WithEvents chkWidth100 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbOutRedPx As System.Windows.Forms.ComboBox
    Friend WithEvents lblOutRedPx As System.Windows.Forms.Label
    Friend WithEvents chkSupEmptCol As System.Windows.Forms.CheckBox
    Friend WithEvents chkCsvList As System.Windows.Forms.CheckBox
    Friend WithEvents chkLinCo As System.Windows.Forms.CheckBox
    Friend WithEvents chkTaufeErs As System.Windows.Forms.CheckBox
    Friend WithEvents lblPrepPlac As System.Windows.Forms.Label
    Friend WithEvents lblNameTitl As System.Windows.Forms.Label
    Friend WithEvents txtNameTitl As System.Windows.Forms.TextBox
    Friend WithEvents cmdHome As System.Windows.Forms.Button
    Friend WithEvents cmdBrowser As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedList))
        Me.pnlColLiRe.Name = "pnlColLiRe"
        Me.pnlColLiRe.Size = New System.Drawing.Size(183, 36)
        Me.pnlColLiRe.TabIndex = 24
        '
        'rdbColRe
        '
        Me.rdbColRe.AutoSize = True
        Me.rdbColRe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbColRe.Location = New System.Drawing.Point(60, 16)
        Me.rdbColRe.Name = "rdbColRe"
        Me.rdbColRe.Size = New System.Drawing.Size(54, 17)
        Me.rdbColRe.TabIndex = 2
        Me.rdbColRe.Text = "rechts"
        Me.rdbColRe.UseVisualStyleBackColor = True
        '
        'rdbColLi
        '
        Me.rdbColLi.AutoSize = True
        Me.rdbColLi.Checked = True
        Me.rdbColLi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbColLi.Location = New System.Drawing.Point(8, 16)
        Me.rdbColLi.Name = "rdbColLi"
        Me.rdbColLi.Size = New System.Drawing.Size(46, 17)
        Me.rdbColLi.TabIndex = 1
        Me.rdbColLi.TabStop = True
        Me.rdbColLi.Text = "links"
        Me.rdbColLi.UseVisualStyleBackColor = True
        '
        'lblColLiRe
        '
        Me.lblColLiRe.AutoSize = True
        Me.lblColLiRe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColLiRe.Location = New System.Drawing.Point(1, 1)
        Me.lblColLiRe.Name = "lblColLiRe"
        Me.lblColLiRe.Size = New System.Drawing.Size(98, bsDaF)
        Me.lblColLiRe.TabIndex = 0
        Me.lblColLiRe.Text = "Spaltenausrichtung"
        '
        'chkCopyR
        '
        Me.chkCopyR.AutoSize = True
        Me.chkCopyR.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkCopyR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCopyR.Location = New System.Drawing.Point(308, 186)
        Me.chkCopyR.Name = "chkCopyR"
        Me.chkCopyR.Size = New System.Drawing.Size(203, 17)
        Me.chkCopyR.TabIndex = 111
        Me.chkCopyR.Text = "Copyright Ausgabe am Ende der Liste"
        '
        'chkWidth100
        '
        Me.chkWidth100.AutoSize = True
        Me.chkWidth100.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkWidth100.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWidth100.Location = New System.Drawing.Point(308, 70)
        Me.chkWidth100.Name = "chkWidth100"
        Me.chkWidth100.Size = New System.Drawing.Size(178, 17)
        Me.chkWidth100.TabIndex = 111
        Me.chkWidth100.Text = "erweiter Tabelle auf 100% Breite"
        '
        'cmbOutRedPx
        '
        Me.cmbOutRedPx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutRedPx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOutRedPx.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cmbOutRedPx.Location = New System.Drawing.Point(151, 95)
        Me.cmbOutRedPx.Name = "cmbOutRedPx"
        Me.cmbOutRedPx.Size = New System.Drawing.Size(32, 21)
        Me.cmbOutRedPx.TabIndex = 110
        '
        'lblOutRedPx
        '
        Me.lblOutRedPx.AutoSize = True
        Me.lblOutRedPx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOutRedPx.Location = New System.Drawing.Point(9, 99)
        Me.lblOutRedPx.Name = "lblOutRedPx"
        Me.lblOutRedPx.Size = New System.Drawing.Size(139, bsDaF)
        Me.lblOutRedPx.TabIndex = 109
        Me.lblOutRedPx.Text = "Reduzier Schrift um ... Pixel:"
        Me.lblOutRedPx.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkSupEmptCol
        '
        Me.chkSupEmptCol.AutoSize = True
        Me.chkSupEmptCol.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkSupEmptCol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSupEmptCol.Location = New System.Drawing.Point(308, 34)
        Me.chkSupEmptCol.Name = "chkSupEmptCol"
        Me.chkSupEmptCol.Size = New System.Drawing.Size(148, 17)
        Me.chkSupEmptCol.TabIndex = 111
        Me.chkSupEmptCol.Text = "unterdrücke leere Spalten"
        '
        'chkCsvList
        '
        Me.chkCsvList.AutoSize = True
        Me.chkCsvList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCsvList.Location = New System.Drawing.Point(bOut3, 126)
        Me.chkCsvList.Name = "chkCsvList"
        Me.chkCsvList.Size = New System.Drawing.Size(138, 17)
        Me.chkCsvList.TabIndex = 106
        Me.chkCsvList.Text = "zusätzliche csv-Dateien"
        '
        'chkLinCo
        '
        Me.chkLinCo.AutoSize = True
        Me.chkLinCo.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkLinCo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLinCo.Location = New System.Drawing.Point(308, 16)
        Me.chkLinCo.Name = "chkLinCo"
        Me.chkLinCo.Size = New System.Drawing.Size(202, 17)
        Me.chkLinCo.TabIndex = 105
        Me.chkLinCo.Text = "Tabellen weiss/grauer Zeilenwechsel"
        '
        'chkTaufeErs
        '
        Me.chkTaufeErs.AutoSize = True
        Me.chkTaufeErs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTaufeErs.Location = New System.Drawing.Point(308, 148)
        Me.chkTaufeErs.Name = "chkTaufeErs"
        Me.chkTaufeErs.Size = New System.Drawing.Size(211, 17)
        Me.chkTaufeErs.TabIndex = 102
        Me.chkTaufeErs.Text = "ersetze fehlende * und + durch ~ und ="
        '
        'lblPrepPlac
        '
        Me.lblPrepPlac.AutoSize = True
        Me.lblPrepPlac.Enabled = False
        Me.lblPrepPlac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrepPlac.Location = New System.Drawing.Point(358, 125)
        Me.lblPrepPlac.Name = "lblPrepPlac"
        Me.lblPrepPlac.Size = New System.Drawing.Size(48, bsDaF)
        Me.lblPrepPlac.TabIndex = 101
        Me.lblPrepPlac.Text = ". Komma"
        Me.lblPrepPlac.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNameTitl
        '
        Me.lblNameTitl.AutoSize = True
        Me.lblNameTitl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNameTitl.Location = New System.Drawing.Point(8, 17)
        Me.lblNameTitl.Name = "lblNameTitl"
        Me.lblNameTitl.Size = New System.Drawing.Size(48, bsDaF)
        Me.lblNameTitl.TabIndex = 101
        Me.lblNameTitl.Text = "Titelzeile"
        Me.lblNameTitl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNameTitl
        '
        Me.txtNameTitl.Location = New System.Drawing.Point(bOut3, 34)
        Me.txtNameTitl.Name = "txtNameTitl"
        Me.txtNameTitl.Size = New System.Drawing.Size(240, 20)
        Me.txtNameTitl.TabIndex = 100
        '
        'cmdHome
        '
        Me.cmdHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHome.BackColor = System.Drawing.Color.Lavender
        Me.cmdHome.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdHome.Image = CType(resources.GetObject("cmdHome.Image"), System.Drawing.Image)
        Me.cmdHome.Location = New System.Drawing.Point(64, 526)
        Me.cmdHome.Name = "cmdHome"
        Me.cmdHome.Size = New System.Drawing.Size(28, 26)
        Me.cmdHome.TabIndex = 9
        Me.cmdHome.UseVisualStyleBackColor = True
        '
        'cmdBrowser
        '
        Me.cmdBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBrowser.Location = New System.Drawing.Point(439, 528)
        Me.cmdBrowser.Name = "cmdBrowser"
        Me.cmdBrowser.Size = New System.Drawing.Size(95, 24)
        Me.cmdBrowser.TabIndex = 6
        Me.cmdBrowser.Text = "&Browser starten"
        '
        'GedList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 591)
        Me.Controls.Add(Me.cmdBrowser)
        Me.Controls.Add(Me.cmdHome)
        Me.Controls.Add(Me.tabContMain)
        Me.Controls.Add(Me.cmdEditList)
        Me.Controls.Add(Me.prbMain)
        Me.Controls.Add(Me.cmdEditLog)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.grpGedDatei)
        Me.Controls.Add(Me.lblCopyR)
        Me.Controls.Add(Me.cmdHilfe)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.grpGlsdDatei)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(660, 630)
        Me.Name = "GedList"
        Me.Text = "Gedcom Listen"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.grpGedDatei.ResumeLayout(False)
        Me.grpGedDatei.PerformLayout()
        Me.pnlGxpd.ResumeLayout(False)
        Me.pnlGxpd.PerformLayout()
        Me.grpGlsdDatei.ResumeLayout(False)
        Me.grpOptSel.ResumeLayout(False)
        Me.grpOptSel.PerformLayout()
        Me.pnlNebEltern.ResumeLayout(False)
        Me.pnlNebEltern.PerformLayout()
        Me.pnlHauptEltern.ResumeLayout(False)
        Me.pnlHauptEltern.PerformLayout()
        Me.pnlGeneratVorF.ResumeLayout(False)
        CType(Me.nudGeneratVorF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpVerknuepf.ResumeLayout(False)
        Me.pnlOzPers.ResumeLayout(False)
        Me.pnlOzPers.PerformLayout()
        Me.pnlOrtZus.ResumeLayout(False)
        Me.pnlOrtZus.PerformLayout()
        Me.grpOptOth.ResumeLayout(False)
        Me.grpOptOth.PerformLayout()
        CType(Me.nudOptPlac, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOrtFeld.ResumeLayout(False)
        Me.grpOrtFeld.PerformLayout()
        Me.grpOrtFilt.ResumeLayout(False)
        Me.grpOrtFilt.PerformLayout()
        Me.grpOut.ResumeLayout(False)
        Me.grpOut.PerformLayout()
        CType(Me.nudWarn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNoSo.ResumeLayout(False)
        Me.grpNoSo.PerformLayout()
        Me.tabContMain.ResumeLayout(False)
        Me.tabMainLst.ResumeLayout(False)
        Me.tabContBasis.ResumeLayout(False)
        Me.tabPers.ResumeLayout(False)
        Me.grpAuswahl.ResumeLayout(False)
        Me.grpAuswahl.PerformLayout()
        Me.grpDateIn.ResumeLayout(False)
        Me.grpDateIn.PerformLayout()
        Me.grpAnceDesc.ResumeLayout(False)
        Me.grpAnceDesc.PerformLayout()
        Me.pnlWarn.ResumeLayout(False)
        Me.pnlWarn.PerformLayout()
        Me.pnlGeneratNachK.ResumeLayout(False)
        CType(Me.nudGeneratNachK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabLoc.ResumeLayout(False)
        Me.tabLoc.PerformLayout()
        Me.tabAddSel.ResumeLayout(False)
        Me.tabAddSel.PerformLayout()
        Me.grpLogik.ResumeLayout(False)
        Me.grpLogik.PerformLayout()
        Me.grpAddSel.ResumeLayout(False)
        Me.grpAddSel.PerformLayout()
        Me.pnlAdd4.ResumeLayout(False)
        Me.pnlAdd4.PerformLayout()
        Me.pnlAdd3.ResumeLayout(False)
        Me.pnlAdd3.PerformLayout()
        Me.pnlAdd2.ResumeLayout(False)
        Me.pnlAdd2.PerformLayout()
        Me.pnlAdd1.ResumeLayout(False)
        Me.pnlAdd1.PerformLayout()
        Me.grpVergleich.ResumeLayout(False)
        Me.grpVergleich.PerformLayout()
        Me.tabAddSpec.ResumeLayout(False)
        Me.tabAddSpec.PerformLayout()
        Me.grpUnehe.ResumeLayout(False)
        Me.grpUnehe.PerformLayout()
        Me.pnlUnehe.ResumeLayout(False)
        Me.pnlUnehe.PerformLayout()
        Me.tabOpt.ResumeLayout(False)
        Me.grpOutRed.ResumeLayout(False)
        Me.grpOutRed.PerformLayout()
        Me.tabMainList.ResumeLayout(False)
        Me.tabContList.ResumeLayout(False)
        Me.tabListOutDef.ResumeLayout(False)
        Me.tabListOutDef.PerformLayout()
        Me.grpMoveLin.ResumeLayout(False)
        Me.grpMoveLin.PerformLayout()
        Me.grpSelDat.ResumeLayout(False)
        Me.grpSelDat.PerformLayout()
        CType(Me.nudOut9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOut7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOut10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOut8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOut6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSel10.ResumeLayout(False)
        Me.pnlSel10.PerformLayout()
        CType(Me.nudOut4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSel8.ResumeLayout(False)
        Me.pnlSel8.PerformLayout()
        Me.pnlSel9.ResumeLayout(False)
        Me.pnlSel9.PerformLayout()
        CType(Me.nudOut5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSel7.ResumeLayout(False)
        Me.pnlSel7.PerformLayout()
        Me.pnlSel6.ResumeLayout(False)
        Me.pnlSel6.PerformLayout()
        Me.pnlSel5.ResumeLayout(False)
        Me.pnlSel5.PerformLayout()
        Me.pnlSel4.ResumeLayout(False)
        Me.pnlSel4.PerformLayout()
        Me.pnlSel3.ResumeLayout(False)
        Me.pnlSel3.PerformLayout()
        Me.pnlSel2.ResumeLayout(False)
        Me.pnlSel2.PerformLayout()
        Me.pnlSel1.ResumeLayout(False)
        Me.pnlSel1.PerformLayout()
        CType(Me.nudOut3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOut2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOut1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabListOut.ResumeLayout(False)
        Me.grpEliSoZei.ResumeLayout(False)
        Me.grpEliSoZei.PerformLayout()
        Me.grpSortFeld.ResumeLayout(False)
        Me.pnlSortSoFe.ResumeLayout(False)
        Me.grpDatSrt.ResumeLayout(False)
        Me.grpDatSrt.PerformLayout()
        Me.grpSrtIdx.ResumeLayout(False)
        Me.grpSrtIdx.PerformLayout()
        Me.pnlSrtIdx.ResumeLayout(False)
        Me.pnlSrtIdx.PerformLayout()
        Me.grpOutStdCol.ResumeLayout(False)
        Me.grpOutStdCol.PerformLayout()
        CType(Me.nudColIdI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudColLnr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudColNam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabListOutOpt.ResumeLayout(False)
        Me.grpOutFile.ResumeLayout(False)
        Me.grpOutFile.PerformLayout()
        Me.grpOutOpt.ResumeLayout(False)
        Me.grpOutOpt.PerformLayout()
        Me.pnlCsvList.ResumeLayout(False)
        Me.pnlCsvList.PerformLayout()
        Me.pnlColLiRe.ResumeLayout(False)
        Me.pnlColLiRe.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
