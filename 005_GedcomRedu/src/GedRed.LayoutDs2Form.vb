Partial Public Class GedRed
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedRed))
        Me.grpDprSfPersElt.Controls.Add(Me.chkDprSfAddNoDate)
        Me.grpDprSfPersElt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDprSfPersElt.Location = New System.Drawing.Point(10, 16)
        Me.grpDprSfPersElt.Name = "grpDprSfPersElt"
        Me.grpDprSfPersElt.Size = New System.Drawing.Size(290, 130)
        Me.grpDprSfPersElt.TabIndex = 27
        Me.grpDprSfPersElt.TabStop = False
        Me.grpDprSfPersElt.Text = "Setze Datenschutz für Person wenn ..."
        '
        'chkDprSfPaddP
        '
        Me.chkDprSfPaddP.AutoSize = True
        Me.chkDprSfPaddP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfPaddP.Location = New System.Drawing.Point(10, 34)
        Me.chkDprSfPaddP.Name = "chkDprSfPaddP"
        Me.chkDprSfPaddP.Size = New System.Drawing.Size(274, 17)
        Me.chkDprSfPaddP.TabIndex = 26
        Me.chkDprSfPaddP.Text = "Person ohne Datum, aber Partner unter Datenschutz"
        Me.chkDprSfPaddP.UseVisualStyleBackColor = True
        '
        'chkDprSfAddEltKi
        '
        Me.chkDprSfAddEltKi.AutoSize = True
        Me.chkDprSfAddEltKi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfAddEltKi.Location = New System.Drawing.Point(10, 16)
        Me.chkDprSfAddEltKi.Name = "chkDprSfAddEltKi"
        Me.chkDprSfAddEltKi.Size = New System.Drawing.Size(255, 17)
        Me.chkDprSfAddEltKi.TabIndex = 26
        Me.chkDprSfAddEltKi.Text = "Kind ohne Datum, aber Eltern unter Datenschutz"
        Me.chkDprSfAddEltKi.UseVisualStyleBackColor = True
        '
        'grpDprSfKind
        '
        Me.grpDprSfKind.Controls.Add(Me.chkDprSfRemNoDE)
        Me.grpDprSfKind.Controls.Add(Me.chkDprSfRemEltKi)
        Me.grpDprSfKind.Controls.Add(Me.chkDprSfRemPP)
        Me.grpDprSfKind.Controls.Add(Me.chkDprSfRemKiElt)
        Me.grpDprSfKind.Enabled = False
        Me.grpDprSfKind.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDprSfKind.Location = New System.Drawing.Point(310, 16)
        Me.grpDprSfKind.Name = "grpDprSfKind"
        Me.grpDprSfKind.Size = New System.Drawing.Size(248, 130)
        Me.grpDprSfKind.TabIndex = 33
        Me.grpDprSfKind.TabStop = False
        Me.grpDprSfKind.Text = "Entferne Datenschutz für Person wenn ..."
        '
        'chkDprSfRemNoDE
        '
        Me.chkDprSfRemNoDE.AutoSize = True
        Me.chkDprSfRemNoDE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfRemNoDE.Location = New System.Drawing.Point(10, 105)
        Me.chkDprSfRemNoDE.Name = "chkDprSfRemNoDE"
        Me.chkDprSfRemNoDE.Size = New System.Drawing.Size(195, 17)
        Me.chkDprSfRemNoDE.TabIndex = 39
        Me.chkDprSfRemNoDE.Text = "Persohn ohne Datum und ohne Elte"
        Me.chkDprSfRemNoDE.UseVisualStyleBackColor = True
        '
        'chkDprSfRemEltKi
        '
        Me.chkDprSfRemEltKi.AutoSize = True
        Me.chkDprSfRemEltKi.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDprSfRemEltKi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfRemEltKi.Location = New System.Drawing.Point(10, 75)
        Me.chkDprSfRemEltKi.Name = "chkDprSfRemEltKi"
        Me.chkDprSfRemEltKi.Size = New System.Drawing.Size(209, 30)
        Me.chkDprSfRemEltKi.TabIndex = 38
        Me.chkDprSfRemEltKi.Text = "Eltern mit Datum vor JJJJ.MM.TT ohne" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Datenschutz und Kind ohne Datum"
        Me.chkDprSfRemEltKi.UseVisualStyleBackColor = True
        '
        'chkDprSfRemPP
        '
        Me.chkDprSfRemPP.AutoSize = True
        Me.chkDprSfRemPP.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDprSfRemPP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfRemPP.Location = New System.Drawing.Point(10, 45)
        Me.chkDprSfRemPP.Name = "chkDprSfRemPP"
        Me.chkDprSfRemPP.Size = New System.Drawing.Size(174, 30)
        Me.chkDprSfRemPP.TabIndex = 31
        Me.chkDprSfRemPP.Text = "Person ohne Datum, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aber Partner unter Datenschutz"
        Me.chkDprSfRemPP.UseVisualStyleBackColor = True
        '
        'chkDprSfRemKiElt
        '
        Me.chkDprSfRemKiElt.AutoSize = True
        Me.chkDprSfRemKiElt.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDprSfRemKiElt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfRemKiElt.Location = New System.Drawing.Point(10, 16)
        Me.chkDprSfRemKiElt.Name = "chkDprSfRemKiElt"
        Me.chkDprSfRemKiElt.Size = New System.Drawing.Size(203, 30)
        Me.chkDprSfRemKiElt.TabIndex = 31
        Me.chkDprSfRemKiElt.Text = "Kind mit Datum vor JJJJ.MM.TT ohne" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Datenschutz und Elter" &
    " ohne Datum"
        Me.chkDprSfRemKiElt.UseVisualStyleBackColor = True
        '
        'tabDs2
        '
        Me.tabDs2.BackColor = System.Drawing.SystemColors.Control
        Me.tabDs2.Controls.Add(Me.pnlDsSp)
        Me.tabDs2.Controls.Add(Me.chkDsIndi)
        Me.tabDs2.Location = New System.Drawing.Point(4, 22)
        Me.tabDs2.Name = "tabDs2"
        Me.tabDs2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDs2.Size = New System.Drawing.Size(592, 295)
        Me.tabDs2.TabIndex = 0
        Me.tabDs2.Text = "DS Individuell"
        '
        'cmdEditDef
        '
        Me.cmdEditDef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cmdEditDef.Location = New System.Drawing.Point(397, 548)
        Me.cmdEditDef.Name = "cmdEditDef"
        Me.cmdEditDef.Size = New System.Drawing.Size(54, 23)
        Me.cmdEditDef.TabIndex = 6
        Me.cmdEditDef.Text = "Edit Def"
        Me.cmdEditDef.UseVisualStyleBackColor = True
        '
        'cmdDelDef
        '
        Me.cmdDelDef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cmdDelDef.Location = New System.Drawing.Point(455, 548)
        Me.cmdDelDef.Name = "cmdDelDef"
        Me.cmdDelDef.Size = New System.Drawing.Size(65, 23)
        Me.cmdDelDef.TabIndex = 7
        Me.cmdDelDef.Text = "Lösch Def"
        Me.cmdDelDef.UseVisualStyleBackColor = True
        '
        'cmdHome
        '
        Me.cmdHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHome.BackColor = System.Drawing.Color.Lavender
        Me.cmdHome.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdHome.Image = CType(resources.GetObject("cmdHome.Image"), System.Drawing.Image)
        Me.cmdHome.Location = New System.Drawing.Point(64, 546)
        Me.cmdHome.Name = "cmdHome"
        Me.cmdHome.Size = New System.Drawing.Size(28, 26)
        Me.cmdHome.TabIndex = 10
        Me.cmdHome.UseVisualStyleBackColor = True
        '
        'ToolTip3
        '
        Me.ToolTip3.AutoPopDelay = 20000
        Me.ToolTip3.InitialDelay = 500
        Me.ToolTip3.ReshowDelay = 100
        '
        'lblDprSfDeat
        '
        Me.lblDprSfDeat.AutoSize = True
        Me.lblDprSfDeat.Enabled = False
        Me.lblDprSfDeat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDprSfDeat.Location = New System.Drawing.Point(28, 36)
        Me.lblDprSfDeat.Name = "lblDprSfDeat"
        Me.lblDprSfDeat.Size = New System.Drawing.Size(469, 13)
        Me.lblDprSfDeat.TabIndex = 2
        Me.lblDprSfDeat.Text = "Hierzu stehen im nächsten Reiter weitere Optionen unter ""Entferne Datenschutz für " &
    "Person wenn"""
        '
        'GedRed
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 611)
        Me.Controls.Add(Me.tabContRed)
        Me.Controls.Add(Me.cmdEditDef)
        Me.Controls.Add(Me.cmdHome)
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
        Me.Controls.Add(Me.grpGrsdDatei)
        Me.Controls.Add(Me.cmdDelDef)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(640, 645)
        Me.Name = "GedRed"
        Me.Text = "Gedcom Reduktion"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.grpGedDatei.ResumeLayout(False)
        Me.grpGedDatei.PerformLayout()
        Me.pnlGxpd.ResumeLayout(False)
        Me.pnlGxpd.PerformLayout()
        Me.grpGrsdDatei.ResumeLayout(False)
        Me.grpOptSel.ResumeLayout(False)
        Me.grpOptSel.PerformLayout()
        Me.pnlHauptEltern.ResumeLayout(False)
        Me.pnlHauptEltern.PerformLayout()
        Me.pnlNebEltern.ResumeLayout(False)
        Me.pnlNebEltern.PerformLayout()
        Me.grpStamm.ResumeLayout(False)
        Me.grpStamm.PerformLayout()
        Me.pnlGeneratVorF.ResumeLayout(False)
        CType(Me.nudGeneratVorF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFamAsso.ResumeLayout(False)
        Me.grpFamAsso.PerformLayout()
        Me.grpOptOth.ResumeLayout(False)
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
        Me.grpRepTxt.ResumeLayout(False)
        Me.grpRepTxt.PerformLayout()
        Me.grpDsJahre.ResumeLayout(False)
        Me.grpDsJahre.PerformLayout()
        CType(Me.nudGeburt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHeirat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDsOption.ResumeLayout(False)
        Me.grpDsOption.PerformLayout()
        Me.grpDsMethode.ResumeLayout(False)
        Me.grpDsMethode.PerformLayout()
        Me.pnlDsSp.ResumeLayout(False)
        Me.pnlDsSp.PerformLayout()
        Me.grpRepTxtI.ResumeLayout(False)
        Me.grpRepTxtI.PerformLayout()
        Me.grpDsSpCod.ResumeLayout(False)
        Me.grpDsSpCod.PerformLayout()
        Me.grpDsSp.ResumeLayout(False)
        Me.tabContRed.ResumeLayout(False)
        Me.tabPers.ResumeLayout(False)
        Me.tabPers.PerformLayout()
        Me.grpAuswahl.ResumeLayout(False)
        Me.grpAuswahl.PerformLayout()
        Me.grpVerknuepf.ResumeLayout(False)
        Me.pnlOzPers.ResumeLayout(False)
        Me.pnlOzPers.PerformLayout()
        Me.pnlOrtZus.ResumeLayout(False)
        Me.pnlOrtZus.PerformLayout()
        Me.grpAnceDesc.ResumeLayout(False)
        Me.grpAnceDesc.PerformLayout()
        Me.pnlGeneratNachK.ResumeLayout(False)
        CType(Me.nudGeneratNachK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMed.ResumeLayout(False)
        Me.grpMedia.ResumeLayout(False)
        Me.grpMedia.PerformLayout()
        Me.pnlObje.ResumeLayout(False)
        Me.pnlObje.PerformLayout()
        Me.pnlObjeFile.ResumeLayout(False)
        Me.pnlObjeFile.PerformLayout()
        Me.pnlObjeT.ResumeLayout(False)
        Me.pnlObjeT.PerformLayout()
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
        Me.tabEli.ResumeLayout(False)
        Me.tabEli.PerformLayout()
        Me.grpEliSel.ResumeLayout(False)
        Me.grpEliSel.PerformLayout()
        Me.pnlEli1.ResumeLayout(False)
        Me.pnlEli1.PerformLayout()
        Me.tabDatSel.ResumeLayout(False)
        Me.grpDatSel.ResumeLayout(False)
        Me.grpDatSel.PerformLayout()
        Me.pnlTagRec.ResumeLayout(False)
        Me.pnlTagRec.PerformLayout()
        Me.grpDataSel.ResumeLayout(False)
        Me.grpDataSel.PerformLayout()
        Me.tabOpt.ResumeLayout(False)
        Me.tabOptions.ResumeLayout(False)
        Me.tabOptEin.ResumeLayout(False)
        Me.grpLog.ResumeLayout(False)
        Me.grpLog.PerformLayout()
        Me.grpDateIn.ResumeLayout(False)
        Me.grpDateIn.PerformLayout()
        Me.tabOptAus.ResumeLayout(False)
        Me.grpOutRed.ResumeLayout(False)
        Me.grpOutRed.PerformLayout()
        CType(Me.nudAusPlac, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDiffMerge.ResumeLayout(False)
        Me.grpDiffMerge.PerformLayout()
        Me.pnlDiffMerge.ResumeLayout(False)
        Me.pnlDiffMerge.PerformLayout()
        Me.tabDs.ResumeLayout(False)
        Me.TabContDs.ResumeLayout(False)
        Me.tabDs1.ResumeLayout(False)
        Me.tabDs1.PerformLayout()
        Me.pnlDprList.ResumeLayout(False)
        Me.pnlDprList.PerformLayout()
        Me.tabDs1Sf.ResumeLayout(False)
        Me.tabDs1Sf.PerformLayout()
        Me.grpDprSf1.ResumeLayout(False)
        Me.grpDprSfEven.ResumeLayout(False)
        Me.grpDprSfEven.PerformLayout()
        Me.grpDprSfAft.ResumeLayout(False)
        Me.grpDprSfAft.PerformLayout()
        Me.tabDs1Sf2.ResumeLayout(False)
        Me.grpDprSf2.ResumeLayout(False)
        Me.grpDprSfPersElt.ResumeLayout(False)
        Me.grpDprSfPersElt.PerformLayout()
        Me.grpDprSfKind.ResumeLayout(False)
        Me.grpDprSfKind.PerformLayout()
        Me.tabDs2.ResumeLayout(False)
        Me.tabDs2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
