#Region "Imports"

Imports SytaVan.CLDBE__FRWK
Imports SytaVan.CLMENU__CHI
Imports SytaVan.BECFGINI
Imports SytaVan.CLDBNCHI
Imports SytaVan.CLDBNCHI__STATICA
Imports SytaVan.CLDBNCHI__UTIL

Imports SytaVan.CLDBBERMPICK
Imports SytaVan.CLDBBERMPICK__STATICA
Imports SytaVan.CLDBBERMPICK__MTMOV
Imports SytaVan.CLCOSTANTI__BERMPICK
Imports SytaVan.CLSTRUTTURE__BERMPICK

Imports SytaVan.CLDBSETTINGS
Imports SytaVan.CLDBLANCIO
Imports SytaVan.CLDBRIGRMSTU
Imports SytaVan.CLDBRIGRMRIS

Imports System.Data.SqlClient

#End Region 'Imports

Partial Public Class FRMRMPICK
    Inherits FRM__CHIL

    
#Region "Componenti generati da Windows Forms"

    Private Sub InitializeComponentFineRiscontro()

        '
        'edRiscontrata
        '
        Me.edRiscontrata.NTSDbField = ""
        Me.edRiscontrata.NTSFormat = "0"
        Me.edRiscontrata.NTSForzaVisZoom = False
        Me.edRiscontrata.NTSOldValue = ""
        Me.edRiscontrata.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edRiscontrata.Properties.Appearance.Options.UseFont = True
        Me.edRiscontrata.Properties.Appearance.Options.UseTextOptions = True
        Me.edRiscontrata.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edRiscontrata.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edRiscontrata.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edRiscontrata.Properties.AutoHeight = False
        Me.edRiscontrata.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edRiscontrata.Properties.MaxLength = 65536
        Me.edRiscontrata.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edRiscontrata.Size = New System.Drawing.Size(115, 26)
        Me.edRiscontrata.TabIndex = 21
        '
        'edDaPrelevare
        '
        Me.edDaPrelevare.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.edDaPrelevare.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDaPrelevare.EditValue = "0"
        Me.edDaPrelevare.Enabled = False
        Me.edDaPrelevare.Location = New System.Drawing.Point(121, 111)
        Me.edDaPrelevare.Name = "edDaPrelevare"
        Me.edDaPrelevare.NTSDbField = ""
        Me.edDaPrelevare.NTSFormat = "0"
        Me.edDaPrelevare.NTSForzaVisZoom = False
        Me.edDaPrelevare.NTSOldValue = ""
        Me.edDaPrelevare.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edDaPrelevare.Properties.Appearance.Options.UseFont = True
        Me.edDaPrelevare.Properties.Appearance.Options.UseTextOptions = True
        Me.edDaPrelevare.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edDaPrelevare.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDaPrelevare.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDaPrelevare.Properties.AutoHeight = False
        Me.edDaPrelevare.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edDaPrelevare.Properties.MaxLength = 65536
        Me.edDaPrelevare.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDaPrelevare.Size = New System.Drawing.Size(115, 26)
        Me.edDaPrelevare.TabIndex = 20
        '
        'lbPrelevato
        '
        Me.lbPrelevato.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbPrelevato.AutoSize = True
        Me.lbPrelevato.BackColor = System.Drawing.Color.Transparent
        Me.lbPrelevato.Location = New System.Drawing.Point(4, 169)
        Me.lbPrelevato.Name = "lbPrelevato"
        Me.lbPrelevato.NTSDbField = ""
        Me.lbPrelevato.Size = New System.Drawing.Size(106, 18)
        Me.lbPrelevato.TabIndex = 19
        Me.lbPrelevato.Text = "Qta riscontrata"
        Me.lbPrelevato.Tooltip = ""
        Me.lbPrelevato.UseMnemonic = False
        '
        'lbDaPrelevare
        '
        Me.lbDaPrelevare.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbDaPrelevare.AutoSize = True
        Me.lbDaPrelevare.BackColor = System.Drawing.Color.Transparent
        Me.lbDaPrelevare.Location = New System.Drawing.Point(4, 115)
        Me.lbDaPrelevare.Name = "lbDaPrelevare"
        Me.lbDaPrelevare.NTSDbField = ""
        Me.lbDaPrelevare.Size = New System.Drawing.Size(118, 18)
        Me.lbDaPrelevare.TabIndex = 18
        Me.lbDaPrelevare.Text = "Qta da prelevare"
        Me.lbDaPrelevare.Tooltip = ""
        Me.lbDaPrelevare.UseMnemonic = False
        '
        'lbPrelArtDescr
        '
        Me.lbPrelArtDescr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPrelArtDescr.BackColor = System.Drawing.Color.Transparent
        Me.lbPrelArtDescr.Location = New System.Drawing.Point(2, 37)
        Me.lbPrelArtDescr.Name = "lbPrelArtDescr"
        Me.lbPrelArtDescr.NTSDbField = ""
        Me.lbPrelArtDescr.Size = New System.Drawing.Size(232, 72)
        Me.lbPrelArtDescr.TabIndex = 17
        Me.lbPrelArtDescr.Text = "Descrizione"
        Me.lbPrelArtDescr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbPrelArtDescr.Tooltip = ""
        Me.lbPrelArtDescr.UseMnemonic = False
        '
        'lbPrelArticolo
        '
        Me.lbPrelArticolo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbPrelArticolo.AutoSize = True
        Me.lbPrelArticolo.BackColor = System.Drawing.Color.Transparent
        Me.lbPrelArticolo.Location = New System.Drawing.Point(4, 12)
        Me.lbPrelArticolo.Name = "lbPrelArticolo"
        Me.lbPrelArticolo.NTSDbField = ""
        Me.lbPrelArticolo.Size = New System.Drawing.Size(56, 18)
        Me.lbPrelArticolo.TabIndex = 16
        Me.lbPrelArticolo.Text = "Articolo"
        Me.lbPrelArticolo.Tooltip = ""
        Me.lbPrelArticolo.UseMnemonic = False
        '
        'cmdModifica
        '
        Me.cmdModifica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdModifica.ImageText = ""
        Me.cmdModifica.Location = New System.Drawing.Point(3, 227)
        Me.cmdModifica.Name = "cmdModifica"
        Me.cmdModifica.NTSContextMenu = Nothing
        Me.cmdModifica.Size = New System.Drawing.Size(80, 40)
        Me.cmdModifica.TabIndex = 15
        Me.cmdModifica.Text = "Modifica"
        '
        'cmdConferma
        '
        Me.cmdConferma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdConferma.Appearance.Options.UseTextOptions = True
        Me.cmdConferma.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdConferma.ImageText = ""
        Me.cmdConferma.Location = New System.Drawing.Point(157, 227)
        Me.cmdConferma.Name = "cmdConferma"
        Me.cmdConferma.NTSContextMenu = Nothing
        Me.cmdConferma.Size = New System.Drawing.Size(80, 40)
        Me.cmdConferma.TabIndex = 14
        Me.cmdConferma.Text = "Conferma"
        '
        'pnPreFineRiscontro
        '
        Me.pnPreFineRiscontro.AllowDrop = True
        Me.pnPreFineRiscontro.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnPreFineRiscontro.Appearance.Options.UseBackColor = True
        Me.pnPreFineRiscontro.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnPreFineRiscontro.Controls.Add(Me.lbPreFineLottoAlf)
        Me.pnPreFineRiscontro.Controls.Add(Me.lbPreFineLotto)
        Me.pnPreFineRiscontro.Controls.Add(Me.edPreFineRisc)
        Me.pnPreFineRiscontro.Controls.Add(Me.edPreFineDaPrel)
        Me.pnPreFineRiscontro.Controls.Add(Me.lbQtaRiscon)
        Me.pnPreFineRiscontro.Controls.Add(Me.lbQtaDaPrele)
        Me.pnPreFineRiscontro.Controls.Add(Me.lbPreFineDesArt)
        Me.pnPreFineRiscontro.Controls.Add(Me.lbPreFineArt)
        Me.pnPreFineRiscontro.Controls.Add(Me.cmdPreFineAnnulla)
        Me.pnPreFineRiscontro.Controls.Add(Me.cmdPreFineOk)
        Me.pnPreFineRiscontro.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnPreFineRiscontro.Location = New System.Drawing.Point(976, 552)
        Me.pnPreFineRiscontro.Name = "pnPreFineRiscontro"
        Me.pnPreFineRiscontro.NTSActiveTrasparency = True
        Me.pnPreFineRiscontro.Size = New System.Drawing.Size(240, 270)
        Me.pnPreFineRiscontro.TabIndex = 39
        Me.pnPreFineRiscontro.Text = "NtsPanel1"
        '
        'lbPreFineLottoAlf
        '
        Me.lbPreFineLottoAlf.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbPreFineLottoAlf.BackColor = System.Drawing.Color.Transparent
        Me.lbPreFineLottoAlf.Location = New System.Drawing.Point(51, 90)
        Me.lbPreFineLottoAlf.Name = "lbPreFineLottoAlf"
        Me.lbPreFineLottoAlf.NTSDbField = ""
        Me.lbPreFineLottoAlf.Size = New System.Drawing.Size(185, 19)
        Me.lbPreFineLottoAlf.TabIndex = 23
        Me.lbPreFineLottoAlf.Text = "Lotto ALFANUMERICO"
        Me.lbPreFineLottoAlf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbPreFineLottoAlf.Tooltip = ""
        Me.lbPreFineLottoAlf.UseMnemonic = False
        '
        'lbPreFineLotto
        '
        Me.lbPreFineLotto.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbPreFineLotto.AutoSize = True
        Me.lbPreFineLotto.BackColor = System.Drawing.Color.Transparent
        Me.lbPreFineLotto.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lbPreFineLotto.Location = New System.Drawing.Point(4, 90)
        Me.lbPreFineLotto.Name = "lbPreFineLotto"
        Me.lbPreFineLotto.NTSDbField = ""
        Me.lbPreFineLotto.Size = New System.Drawing.Size(47, 18)
        Me.lbPreFineLotto.TabIndex = 22
        Me.lbPreFineLotto.Text = "Lotto"
        Me.lbPreFineLotto.Tooltip = ""
        Me.lbPreFineLotto.UseMnemonic = False
        '
        'edPreFineRisc
        '
        Me.edPreFineRisc.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.edPreFineRisc.Cursor = System.Windows.Forms.Cursors.Default
        Me.edPreFineRisc.EditValue = "0"
        Me.edPreFineRisc.Location = New System.Drawing.Point(122, 176)
        Me.edPreFineRisc.Name = "edPreFineRisc"
        Me.edPreFineRisc.NTSDbField = ""
        Me.edPreFineRisc.NTSFormat = "0"
        Me.edPreFineRisc.NTSForzaVisZoom = False
        Me.edPreFineRisc.NTSOldValue = ""
        Me.edPreFineRisc.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edPreFineRisc.Properties.Appearance.Options.UseFont = True
        Me.edPreFineRisc.Properties.Appearance.Options.UseTextOptions = True
        Me.edPreFineRisc.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edPreFineRisc.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edPreFineRisc.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edPreFineRisc.Properties.AutoHeight = False
        Me.edPreFineRisc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edPreFineRisc.Properties.MaxLength = 65536
        Me.edPreFineRisc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edPreFineRisc.Size = New System.Drawing.Size(115, 26)
        Me.edPreFineRisc.TabIndex = 21
        '
        'edPreFineDaPrel
        '
        Me.edPreFineDaPrel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.edPreFineDaPrel.Cursor = System.Windows.Forms.Cursors.Default
        Me.edPreFineDaPrel.EditValue = "0"
        Me.edPreFineDaPrel.Enabled = False
        Me.edPreFineDaPrel.Location = New System.Drawing.Point(121, 132)
        Me.edPreFineDaPrel.Name = "edPreFineDaPrel"
        Me.edPreFineDaPrel.NTSDbField = ""
        Me.edPreFineDaPrel.NTSFormat = "0"
        Me.edPreFineDaPrel.NTSForzaVisZoom = False
        Me.edPreFineDaPrel.NTSOldValue = ""
        Me.edPreFineDaPrel.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edPreFineDaPrel.Properties.Appearance.Options.UseFont = True
        Me.edPreFineDaPrel.Properties.Appearance.Options.UseTextOptions = True
        Me.edPreFineDaPrel.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edPreFineDaPrel.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edPreFineDaPrel.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edPreFineDaPrel.Properties.AutoHeight = False
        Me.edPreFineDaPrel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edPreFineDaPrel.Properties.MaxLength = 65536
        Me.edPreFineDaPrel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edPreFineDaPrel.Size = New System.Drawing.Size(115, 26)
        Me.edPreFineDaPrel.TabIndex = 20
        '
        'lbQtaRiscon
        '
        Me.lbQtaRiscon.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbQtaRiscon.AutoSize = True
        Me.lbQtaRiscon.BackColor = System.Drawing.Color.Transparent
        Me.lbQtaRiscon.Location = New System.Drawing.Point(4, 180)
        Me.lbQtaRiscon.Name = "lbQtaRiscon"
        Me.lbQtaRiscon.NTSDbField = ""
        Me.lbQtaRiscon.Size = New System.Drawing.Size(106, 18)
        Me.lbQtaRiscon.TabIndex = 19
        Me.lbQtaRiscon.Text = "Qta riscontrata"
        Me.lbQtaRiscon.Tooltip = ""
        Me.lbQtaRiscon.UseMnemonic = False
        '
        'lbQtaDaPrele
        '
        Me.lbQtaDaPrele.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbQtaDaPrele.AutoSize = True
        Me.lbQtaDaPrele.BackColor = System.Drawing.Color.Transparent
        Me.lbQtaDaPrele.Location = New System.Drawing.Point(4, 136)
        Me.lbQtaDaPrele.Name = "lbQtaDaPrele"
        Me.lbQtaDaPrele.NTSDbField = ""
        Me.lbQtaDaPrele.Size = New System.Drawing.Size(118, 18)
        Me.lbQtaDaPrele.TabIndex = 18
        Me.lbQtaDaPrele.Text = "Qta da prelevare"
        Me.lbQtaDaPrele.Tooltip = ""
        Me.lbQtaDaPrele.UseMnemonic = False
        '
        'lbPreFineDesArt
        '
        Me.lbPreFineDesArt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPreFineDesArt.BackColor = System.Drawing.Color.Transparent
        Me.lbPreFineDesArt.Location = New System.Drawing.Point(2, 37)
        Me.lbPreFineDesArt.Name = "lbPreFineDesArt"
        Me.lbPreFineDesArt.NTSDbField = ""
        Me.lbPreFineDesArt.Size = New System.Drawing.Size(232, 49)
        Me.lbPreFineDesArt.TabIndex = 17
        Me.lbPreFineDesArt.Text = "Descrizione"
        Me.lbPreFineDesArt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbPreFineDesArt.Tooltip = ""
        Me.lbPreFineDesArt.UseMnemonic = False
        '
        'lbPreFineArt
        '
        Me.lbPreFineArt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbPreFineArt.AutoSize = True
        Me.lbPreFineArt.BackColor = System.Drawing.Color.Transparent
        Me.lbPreFineArt.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lbPreFineArt.Location = New System.Drawing.Point(4, 12)
        Me.lbPreFineArt.Name = "lbPreFineArt"
        Me.lbPreFineArt.NTSDbField = ""
        Me.lbPreFineArt.Size = New System.Drawing.Size(67, 18)
        Me.lbPreFineArt.TabIndex = 16
        Me.lbPreFineArt.Text = "Articolo"
        Me.lbPreFineArt.Tooltip = ""
        Me.lbPreFineArt.UseMnemonic = False
        '
        'cmdPreFineAnnulla
        '
        Me.cmdPreFineAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPreFineAnnulla.ImageText = ""
        Me.cmdPreFineAnnulla.Location = New System.Drawing.Point(3, 227)
        Me.cmdPreFineAnnulla.Name = "cmdPreFineAnnulla"
        Me.cmdPreFineAnnulla.NTSContextMenu = Nothing
        Me.cmdPreFineAnnulla.Size = New System.Drawing.Size(80, 40)
        Me.cmdPreFineAnnulla.TabIndex = 15
        Me.cmdPreFineAnnulla.Text = "Annulla"
        '
        'cmdPreFineOk
        '
        Me.cmdPreFineOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPreFineOk.Appearance.Options.UseTextOptions = True
        Me.cmdPreFineOk.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdPreFineOk.ImageText = ""
        Me.cmdPreFineOk.Location = New System.Drawing.Point(157, 227)
        Me.cmdPreFineOk.Name = "cmdPreFineOk"
        Me.cmdPreFineOk.NTSContextMenu = Nothing
        Me.cmdPreFineOk.Size = New System.Drawing.Size(80, 40)
        Me.cmdPreFineOk.TabIndex = 14
        Me.cmdPreFineOk.Text = "Conferma"
        '
        'FRMRMPICK
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1232, 833)
        Me.Controls.Add(Me.pnPreFineRiscontro)
        Me.Controls.Add(Me.pnFineRiscontro)
        Me.Controls.Add(Me.pnCreaDoc)
        Me.Controls.Add(Me.pnFiltro)
        Me.Controls.Add(Me.pnMoviPacco)
        Me.Controls.Add(Me.pnDiff)
        Me.Controls.Add(Me.pnEstremi)
        Me.Controls.Add(Me.pnQta)
        Me.Controls.Add(Me.pnUbicaz)
        Me.Controls.Add(Me.pnMatr)
        Me.Controls.Add(Me.pnComm)
        Me.Controls.Add(Me.pnLotto)
        Me.Controls.Add(Me.pnTagl)
        Me.Controls.Add(Me.pnFase)
        Me.Controls.Add(Me.pnInformazioni)
        Me.Controls.Add(Me.pnInfo)
        Me.Controls.Add(Me.pnStrum)
        Me.Controls.Add(Me.pnMov)
        Me.Controls.Add(Me.pnOpz)
        Me.Controls.Add(Me.pnPacco)
        Me.Controls.Add(Me.pnPick)
        Me.Controls.Add(Me.pnApri)
        Me.Controls.Add(Me.pnNuovo)
        Me.Controls.Add(Me.pnInizio)
        Me.Name = "FRMRMPICK"
        Me.Text = "PICKING"
        CType(Me.pnInizio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnInizio.ResumeLayout(False)
        Me.pnInizio.PerformLayout()
        CType(Me.pnNuovo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnNuovo.ResumeLayout(False)
        Me.pnNuovo.PerformLayout()
        CType(Me.ckImpacchetta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grNuovo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvNuovo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnApri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnApri.ResumeLayout(False)
        Me.pnApri.PerformLayout()
        CType(Me.ckTuttiOperat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grApri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvApri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStampa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnPick, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnPick.ResumeLayout(False)
        Me.pnPick.PerformLayout()
        CType(Me.grPick, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvPick, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnArtico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnArtico.ResumeLayout(False)
        Me.pnArtico.PerformLayout()
        CType(Me.edArtico.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbPaccoInUso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMenu.ResumeLayout(False)
        CType(Me.pnInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnInfo.ResumeLayout(False)
        CType(Me.pnStrum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnStrum.ResumeLayout(False)
        CType(Me.pnMov, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMov.ResumeLayout(False)
        CType(Me.pnPacco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnPacco.ResumeLayout(False)
        CType(Me.pnMenuPacco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMenuPacco.ResumeLayout(False)
        CType(Me.grPacco2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvPacco2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grPacco1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvPacco1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbPacco2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbPacco1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnOpz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnOpz.ResumeLayout(False)
        Me.pnOpz.PerformLayout()
        CType(Me.fmPacco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmPacco.ResumeLayout(False)
        Me.fmPacco.PerformLayout()
        CType(Me.cbInfoPacco.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edNumPacco.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSoloPacco.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmStampe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmStampe.ResumeLayout(False)
        Me.fmStampe.PerformLayout()
        CType(Me.ckTuttiPacchi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckBestFit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnInformazioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnInformazioni.ResumeLayout(False)
        Me.pnInformazioni.PerformLayout()
        CType(Me.grInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnUbicaz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnUbicaz.ResumeLayout(False)
        CType(Me.edUbic.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnMatr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMatr.ResumeLayout(False)
        CType(Me.edMatr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnComm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnComm.ResumeLayout(False)
        CType(Me.edComm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnLotto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnLotto.ResumeLayout(False)
        CType(Me.edLotto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnTagl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnTagl.ResumeLayout(False)
        CType(Me.cbTagl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnFase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnFase.ResumeLayout(False)
        CType(Me.cbFase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnQta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnQta.ResumeLayout(False)
        CType(Me.edMLotto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edQta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnEstremi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnEstremi.ResumeLayout(False)
        Me.pnEstremi.PerformLayout()
        CType(Me.edColli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edLordo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edNetto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckChiusa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbEstremi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAspetto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grEstremi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvEstremi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnDiff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnDiff.ResumeLayout(False)
        Me.pnDiff.PerformLayout()
        CType(Me.grDiff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDiff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnMoviPacco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMoviPacco.ResumeLayout(False)
        CType(Me.pnFiltro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnFiltro.ResumeLayout(False)
        CType(Me.cbFiltro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnCreaDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnCreaDoc.ResumeLayout(False)
        Me.pnCreaDoc.PerformLayout()
        CType(Me.pnFineRiscontro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnFineRiscontro.ResumeLayout(False)
        Me.pnFineRiscontro.PerformLayout()
        CType(Me.edRiscontrata.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDaPrelevare.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnPreFineRiscontro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnPreFineRiscontro.ResumeLayout(False)
        Me.pnPreFineRiscontro.PerformLayout()
        CType(Me.edPreFineRisc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edPreFineDaPrel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region '####################################################################################

End Class
