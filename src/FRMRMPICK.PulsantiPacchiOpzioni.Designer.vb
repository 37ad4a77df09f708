Partial Class FRMRMPICK
    Inherits SytaVan.FRM__CHIL

    Private Sub InitializeComponentPulsantiPacchiOpzioni()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMRMPICK))
        Me.xx_p1ubicaz.OptionsFilter.AllowFilter = False
        Me.xx_p1ubicaz.Visible = True
        Me.xx_p1ubicaz.VisibleIndex = 13
        Me.xx_p1ubicaz.Width = 60
        Me.xx_p1colore.AppearanceCell.Options.UseBackColor = True
        Me.xx_p1colore.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p1colore.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_p1colore.Caption = "Colore"
        Me.xx_p1colore.Enabled = False
        Me.xx_p1colore.FieldName = "xx_p1colore"
        Me.xx_p1colore.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.Display
        Me.xx_p1colore.Name = "xx_p1colore"
        Me.xx_p1colore.NTSRepositoryComboBox = Nothing
        Me.xx_p1colore.NTSRepositoryItemCheck = Nothing
        Me.xx_p1colore.NTSRepositoryItemMemo = Nothing
        Me.xx_p1colore.NTSRepositoryItemText = Nothing
        Me.xx_p1colore.OptionsColumn.AllowEdit = False
        Me.xx_p1colore.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p1colore.OptionsColumn.ReadOnly = True
        Me.xx_p1colore.OptionsFilter.AllowFilter = False
        Me.xx_p1colore.Width = 60
        '
        'cmdPick
        '
        Me.cmdPick.ImageText = ""
        Me.cmdPick.Location = New System.Drawing.Point(3, 1)
        Me.cmdPick.Name = "cmdPick"
        Me.cmdPick.NTSContextMenu = Nothing
        Me.cmdPick.Size = New System.Drawing.Size(60, 30)
        Me.cmdPick.TabIndex = 33
        Me.cmdPick.Text = "<- Picking"
        '
        'cmdSpostaGiu
        '
        Me.cmdSpostaGiu.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmdSpostaGiu.Appearance.Options.UseTextOptions = True
        Me.cmdSpostaGiu.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdSpostaGiu.ImageText = ""
        Me.cmdSpostaGiu.Location = New System.Drawing.Point(1, 115)
        Me.cmdSpostaGiu.Name = "cmdSpostaGiu"
        Me.cmdSpostaGiu.NTSContextMenu = Nothing
        Me.cmdSpostaGiu.Size = New System.Drawing.Size(61, 27)
        Me.cmdSpostaGiu.TabIndex = 38
        Me.cmdSpostaGiu.Text = "Sposta giù"
        '
        'cbPacco2
        '
        Me.cbPacco2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPacco2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbPacco2.DataSource = Nothing
        Me.cbPacco2.DisplayMember = ""
        Me.cbPacco2.Location = New System.Drawing.Point(99, 115)
        Me.cbPacco2.Name = "cbPacco2"
        Me.cbPacco2.NTSDbField = ""
        Me.cbPacco2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPacco2.Properties.Appearance.Options.UseFont = True
        Me.cbPacco2.Properties.AutoHeight = False
        Me.cbPacco2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbPacco2.Properties.DropDownRows = 10
        Me.cbPacco2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbPacco2.SelectedValue = ""
        Me.cbPacco2.Size = New System.Drawing.Size(77, 26)
        Me.cbPacco2.TabIndex = 36
        Me.cbPacco2.ValueMember = ""
        '
        'lbPacco2
        '
        Me.lbPacco2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPacco2.BackColor = System.Drawing.Color.Transparent
        Me.lbPacco2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPacco2.Location = New System.Drawing.Point(0, 112)
        Me.lbPacco2.Name = "lbPacco2"
        Me.lbPacco2.NTSDbField = ""
        Me.lbPacco2.Size = New System.Drawing.Size(243, 35)
        Me.lbPacco2.TabIndex = 35
        Me.lbPacco2.Text = "               Pacco"
        Me.lbPacco2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbPacco2.Tooltip = ""
        Me.lbPacco2.UseMnemonic = False
        '
        'cbPacco1
        '
        Me.cbPacco1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPacco1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbPacco1.DataSource = Nothing
        Me.cbPacco1.DisplayMember = ""
        Me.cbPacco1.Location = New System.Drawing.Point(99, 3)
        Me.cbPacco1.Name = "cbPacco1"
        Me.cbPacco1.NTSDbField = ""
        Me.cbPacco1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPacco1.Properties.Appearance.Options.UseFont = True
        Me.cbPacco1.Properties.AutoHeight = False
        Me.cbPacco1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbPacco1.Properties.DropDownRows = 10
        Me.cbPacco1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbPacco1.SelectedValue = ""
        Me.cbPacco1.Size = New System.Drawing.Size(77, 26)
        Me.cbPacco1.TabIndex = 34
        Me.cbPacco1.ValueMember = ""
        '
        'lbPacco1
        '
        Me.lbPacco1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPacco1.BackColor = System.Drawing.Color.Transparent
        Me.lbPacco1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPacco1.Location = New System.Drawing.Point(-2, 0)
        Me.lbPacco1.Name = "lbPacco1"
        Me.lbPacco1.NTSDbField = ""
        Me.lbPacco1.Size = New System.Drawing.Size(243, 32)
        Me.lbPacco1.TabIndex = 33
        Me.lbPacco1.Text = "                Pacco"
        Me.lbPacco1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbPacco1.Tooltip = ""
        Me.lbPacco1.UseMnemonic = False
        '
        'cmdDxPacco
        '
        Me.cmdDxPacco.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDxPacco.Appearance.Options.UseTextOptions = True
        Me.cmdDxPacco.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdDxPacco.Image = CType(resources.GetObject("cmdDxPacco.Image"), System.Drawing.Image)
        Me.cmdDxPacco.ImageText = ""
        Me.cmdDxPacco.Location = New System.Drawing.Point(197, 1)
        Me.cmdDxPacco.Name = "cmdDxPacco"
        Me.cmdDxPacco.NTSContextMenu = Nothing
        Me.cmdDxPacco.Size = New System.Drawing.Size(40, 40)
        Me.cmdDxPacco.TabIndex = 41
        '
        'cmdSxPacco
        '
        Me.cmdSxPacco.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSxPacco.Appearance.Options.UseTextOptions = True
        Me.cmdSxPacco.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdSxPacco.Image = CType(resources.GetObject("cmdSxPacco.Image"), System.Drawing.Image)
        Me.cmdSxPacco.ImageText = ""
        Me.cmdSxPacco.Location = New System.Drawing.Point(155, 1)
        Me.cmdSxPacco.Name = "cmdSxPacco"
        Me.cmdSxPacco.NTSContextMenu = Nothing
        Me.cmdSxPacco.Size = New System.Drawing.Size(40, 40)
        Me.cmdSxPacco.TabIndex = 40
        '
        'cmdGiuPacco
        '
        Me.cmdGiuPacco.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdGiuPacco.Appearance.Options.UseTextOptions = True
        Me.cmdGiuPacco.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdGiuPacco.Image = CType(resources.GetObject("cmdGiuPacco.Image"), System.Drawing.Image)
        Me.cmdGiuPacco.ImageText = ""
        Me.cmdGiuPacco.Location = New System.Drawing.Point(109, 1)
        Me.cmdGiuPacco.Name = "cmdGiuPacco"
        Me.cmdGiuPacco.NTSContextMenu = Nothing
        Me.cmdGiuPacco.Size = New System.Drawing.Size(40, 40)
        Me.cmdGiuPacco.TabIndex = 27
        '
        'cmdSuPacco
        '
        Me.cmdSuPacco.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSuPacco.Appearance.Options.UseTextOptions = True
        Me.cmdSuPacco.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdSuPacco.Image = CType(resources.GetObject("cmdSuPacco.Image"), System.Drawing.Image)
        Me.cmdSuPacco.ImageText = ""
        Me.cmdSuPacco.Location = New System.Drawing.Point(67, 1)
        Me.cmdSuPacco.Name = "cmdSuPacco"
        Me.cmdSuPacco.NTSContextMenu = Nothing
        Me.cmdSuPacco.Size = New System.Drawing.Size(40, 40)
        Me.cmdSuPacco.TabIndex = 4
        '
        'xx_codpick3
        '
        Me.xx_codpick3.AppearanceCell.Options.UseBackColor = True
        Me.xx_codpick3.AppearanceCell.Options.UseTextOptions = True
        Me.xx_codpick3.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_codpick3.Caption = "Art."
        Me.xx_codpick3.Enabled = True
        Me.xx_codpick3.FieldName = "an_descr1"
        Me.xx_codpick3.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.Display
        Me.xx_codpick3.Name = "xx_codpick3"
        Me.xx_codpick3.NTSRepositoryComboBox = Nothing
        Me.xx_codpick3.NTSRepositoryItemCheck = Nothing
        Me.xx_codpick3.NTSRepositoryItemMemo = Nothing
        Me.xx_codpick3.NTSRepositoryItemText = Nothing
        Me.xx_codpick3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_codpick3.OptionsFilter.AllowFilter = False
        Me.xx_codpick3.Visible = True
        Me.xx_codpick3.VisibleIndex = 0
        Me.xx_codpick3.Width = 54
        '
        'xx_codpick4
        '
        Me.xx_codpick4.AppearanceCell.Options.UseBackColor = True
        Me.xx_codpick4.AppearanceCell.Options.UseTextOptions = True
        Me.xx_codpick4.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_codpick4.Caption = "Fase"
        Me.xx_codpick4.Enabled = True
        Me.xx_codpick4.FieldName = "tp_mxnumdoc"
        Me.xx_codpick4.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.Display
        Me.xx_codpick4.Name = "xx_codpick4"
        Me.xx_codpick4.NTSRepositoryComboBox = Nothing
        Me.xx_codpick4.NTSRepositoryItemCheck = Nothing
        Me.xx_codpick4.NTSRepositoryItemMemo = Nothing
        Me.xx_codpick4.NTSRepositoryItemText = Nothing
        Me.xx_codpick4.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_codpick4.OptionsFilter.AllowFilter = False
        Me.xx_codpick4.Visible = True
        Me.xx_codpick4.VisibleIndex = 1
        Me.xx_codpick4.Width = 47
        '
        'xx_codpick5
        '
        Me.xx_codpick5.AppearanceCell.Options.UseBackColor = True
        Me.xx_codpick5.AppearanceCell.Options.UseTextOptions = True
        Me.xx_codpick5.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_codpick5.Caption = "Comm"
        Me.xx_codpick5.Enabled = True
        Me.xx_codpick5.FieldName = "tp_mxserie"
        Me.xx_codpick5.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.Display
        Me.xx_codpick5.Name = "xx_codpick5"
        Me.xx_codpick5.NTSRepositoryComboBox = Nothing
        Me.xx_codpick5.NTSRepositoryItemCheck = Nothing
        Me.xx_codpick5.NTSRepositoryItemMemo = Nothing
        Me.xx_codpick5.NTSRepositoryItemText = Nothing
        Me.xx_codpick5.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_codpick5.OptionsFilter.AllowFilter = False
        Me.xx_codpick5.Visible = True
        Me.xx_codpick5.VisibleIndex = 2
        Me.xx_codpick5.Width = 34
        '
        'xx_codpick6
        '
        Me.xx_codpick6.AppearanceCell.Options.UseBackColor = True
        Me.xx_codpick6.AppearanceCell.Options.UseTextOptions = True
        Me.xx_codpick6.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_codpick6.Caption = "Lotto"
        Me.xx_codpick6.Enabled = True
        Me.xx_codpick6.FieldName = "tp_datdoc"
        Me.xx_codpick6.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.Display
        Me.xx_codpick6.Name = "xx_codpick6"
        Me.xx_codpick6.NTSRepositoryComboBox = Nothing
        Me.xx_codpick6.NTSRepositoryItemCheck = Nothing
        Me.xx_codpick6.NTSRepositoryItemMemo = Nothing
        Me.xx_codpick6.NTSRepositoryItemText = Nothing
        Me.xx_codpick6.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_codpick6.OptionsFilter.AllowFilter = False
        Me.xx_codpick6.Visible = True
        Me.xx_codpick6.VisibleIndex = 3
        Me.xx_codpick6.Width = 60
        '
        'NtsGridColumn9
        '
        Me.NtsGridColumn9.AppearanceCell.Options.UseBackColor = True
        Me.NtsGridColumn9.AppearanceCell.Options.UseTextOptions = True
        Me.NtsGridColumn9.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.NtsGridColumn9.Caption = "Art."
        Me.NtsGridColumn9.Enabled = True
        Me.NtsGridColumn9.FieldName = "an_descr1"
        Me.NtsGridColumn9.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.Display
        Me.NtsGridColumn9.Name = "NtsGridColumn9"
        Me.NtsGridColumn9.NTSRepositoryComboBox = Nothing
        Me.NtsGridColumn9.NTSRepositoryItemCheck = Nothing
        Me.NtsGridColumn9.NTSRepositoryItemMemo = Nothing
        Me.NtsGridColumn9.NTSRepositoryItemText = Nothing
        Me.NtsGridColumn9.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.NtsGridColumn9.OptionsFilter.AllowFilter = False
        Me.NtsGridColumn9.Visible = True
        Me.NtsGridColumn9.VisibleIndex = 0
        Me.NtsGridColumn9.Width = 54
        '
        'xx_codpick0
        '
        Me.xx_codpick0.AppearanceCell.Options.UseBackColor = True
        Me.xx_codpick0.AppearanceCell.Options.UseTextOptions = True
        Me.xx_codpick0.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_codpick0.Caption = "Fase"
        Me.xx_codpick0.Enabled = True
        Me.xx_codpick0.FieldName = "tp_mxnumdoc"
        Me.xx_codpick0.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.Display
        Me.xx_codpick0.Name = "xx_codpick0"
        Me.xx_codpick0.NTSRepositoryComboBox = Nothing
        Me.xx_codpick0.NTSRepositoryItemCheck = Nothing
        Me.xx_codpick0.NTSRepositoryItemMemo = Nothing
        Me.xx_codpick0.NTSRepositoryItemText = Nothing
        Me.xx_codpick0.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_codpick0.OptionsFilter.AllowFilter = False
        Me.xx_codpick0.Visible = True
        Me.xx_codpick0.VisibleIndex = 1
        Me.xx_codpick0.Width = 47
        '
        'xx_codpick1
        '
        Me.xx_codpick1.AppearanceCell.Options.UseBackColor = True
        Me.xx_codpick1.AppearanceCell.Options.UseTextOptions = True
        Me.xx_codpick1.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_codpick1.Caption = "Comm"
        Me.xx_codpick1.Enabled = True
        Me.xx_codpick1.FieldName = "tp_mxserie"
        Me.xx_codpick1.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.Display
        Me.xx_codpick1.Name = "xx_codpick1"
        Me.xx_codpick1.NTSRepositoryComboBox = Nothing
        Me.xx_codpick1.NTSRepositoryItemCheck = Nothing
        Me.xx_codpick1.NTSRepositoryItemMemo = Nothing
        Me.xx_codpick1.NTSRepositoryItemText = Nothing
        Me.xx_codpick1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_codpick1.OptionsFilter.AllowFilter = False
        Me.xx_codpick1.Visible = True
        Me.xx_codpick1.VisibleIndex = 2
        Me.xx_codpick1.Width = 34
        '
        'xx_codpick2
        '
        Me.xx_codpick2.AppearanceCell.Options.UseBackColor = True
        Me.xx_codpick2.AppearanceCell.Options.UseTextOptions = True
        Me.xx_codpick2.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_codpick2.Caption = "Lotto"
        Me.xx_codpick2.Enabled = True
        Me.xx_codpick2.FieldName = "tp_datdoc"
        Me.xx_codpick2.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.Display
        Me.xx_codpick2.Name = "xx_codpick2"
        Me.xx_codpick2.NTSRepositoryComboBox = Nothing
        Me.xx_codpick2.NTSRepositoryItemCheck = Nothing
        Me.xx_codpick2.NTSRepositoryItemMemo = Nothing
        Me.xx_codpick2.NTSRepositoryItemText = Nothing
        Me.xx_codpick2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_codpick2.OptionsFilter.AllowFilter = False
        Me.xx_codpick2.Visible = True
        Me.xx_codpick2.VisibleIndex = 3
        Me.xx_codpick2.Width = 60
        '
        'pnOpz
        '
        Me.pnOpz.AllowDrop = True
        Me.pnOpz.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnOpz.Appearance.Options.UseBackColor = True
        Me.pnOpz.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnOpz.Controls.Add(Me.fmPacco)
        Me.pnOpz.Controls.Add(Me.lbNote)
        Me.pnOpz.Controls.Add(Me.cmdCancella)
        Me.pnOpz.Controls.Add(Me.edMemBC)
        Me.pnOpz.Controls.Add(Me.ckBestFit)
        Me.pnOpz.Controls.Add(Me.cmdIndOpz)
        Me.pnOpz.Controls.Add(Me.cmdConcludi)
        Me.pnOpz.Controls.Add(Me.cmdSospendi)
        Me.pnOpz.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnOpz.Location = New System.Drawing.Point(244, 276)
        Me.pnOpz.Name = "pnOpz"
        Me.pnOpz.NTSActiveTrasparency = True
        Me.pnOpz.Size = New System.Drawing.Size(240, 270)
        Me.pnOpz.TabIndex = 22
        Me.pnOpz.Text = "Inizio"
        Me.pnOpz.Visible = False
        '
        'fmPacco
        '
        Me.fmPacco.AllowDrop = True
        Me.fmPacco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fmPacco.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmPacco.Appearance.Options.UseBackColor = True
        Me.fmPacco.Controls.Add(Me.cbInfoPacco)
        Me.fmPacco.Controls.Add(Me.NtsButton1)
        Me.fmPacco.Controls.Add(Me.edNumPacco)
        Me.fmPacco.Controls.Add(Me.lbPaccoDescr)
        Me.fmPacco.Controls.Add(Me.lbNumPacco)
        Me.fmPacco.Controls.Add(Me.lbInfoPacco)
        Me.fmPacco.Controls.Add(Me.cbSoloPacco)
        Me.fmPacco.Controls.Add(Me.fmStampe)
        Me.fmPacco.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmPacco.Location = New System.Drawing.Point(4, 47)
        Me.fmPacco.Name = "fmPacco"
        Me.fmPacco.Size = New System.Drawing.Size(232, 140)
        Me.fmPacco.TabIndex = 10
        Me.fmPacco.Text = "Informazioni pacchi"
        '
        'cbInfoPacco
        '
        Me.cbInfoPacco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbInfoPacco.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbInfoPacco.DataSource = Nothing
        Me.cbInfoPacco.DisplayMember = ""
        Me.cbInfoPacco.Location = New System.Drawing.Point(51, 52)
        Me.cbInfoPacco.Name = "cbInfoPacco"
        Me.cbInfoPacco.NTSDbField = ""
        Me.cbInfoPacco.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbInfoPacco.Properties.Appearance.Options.UseFont = True
        Me.cbInfoPacco.Properties.AutoComplete = False
        Me.cbInfoPacco.Properties.AutoHeight = False
        Me.cbInfoPacco.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbInfoPacco.Properties.DropDownRows = 10
        Me.cbInfoPacco.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbInfoPacco.SelectedValue = ""
        Me.cbInfoPacco.Size = New System.Drawing.Size(148, 27)
        Me.cbInfoPacco.TabIndex = 32
        Me.cbInfoPacco.ValueMember = ""
        '
        'NtsButton1
        '
        Me.NtsButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NtsButton1.Image = CType(resources.GetObject("NtsButton1.Image"), System.Drawing.Image)
        Me.NtsButton1.ImageText = ""
        Me.NtsButton1.Location = New System.Drawing.Point(201, 52)
        Me.NtsButton1.Name = "NtsButton1"
        Me.NtsButton1.NTSContextMenu = Nothing
        Me.NtsButton1.Size = New System.Drawing.Size(27, 27)
        Me.NtsButton1.TabIndex = 31
        '
        'edNumPacco
        '
        Me.edNumPacco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edNumPacco.Cursor = System.Windows.Forms.Cursors.Default
        Me.edNumPacco.EditValue = "0"
        Me.edNumPacco.Location = New System.Drawing.Point(157, 22)
        Me.edNumPacco.Name = "edNumPacco"
        Me.edNumPacco.NTSDbField = ""
        Me.edNumPacco.NTSFormat = "0"
        Me.edNumPacco.NTSForzaVisZoom = False
        Me.edNumPacco.NTSOldValue = ""
        Me.edNumPacco.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edNumPacco.Properties.Appearance.Options.UseFont = True
        Me.edNumPacco.Properties.Appearance.Options.UseTextOptions = True
        Me.edNumPacco.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edNumPacco.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edNumPacco.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edNumPacco.Properties.AutoHeight = False
        Me.edNumPacco.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edNumPacco.Properties.MaxLength = 65536
        Me.edNumPacco.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edNumPacco.Size = New System.Drawing.Size(70, 27)
        Me.edNumPacco.TabIndex = 12
        '
        'lbPaccoDescr
        '
        Me.lbPaccoDescr.AutoSize = True
        Me.lbPaccoDescr.BackColor = System.Drawing.Color.Transparent
        Me.lbPaccoDescr.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPaccoDescr.Location = New System.Drawing.Point(5, 57)
        Me.lbPaccoDescr.Name = "lbPaccoDescr"
        Me.lbPaccoDescr.NTSDbField = ""
        Me.lbPaccoDescr.Size = New System.Drawing.Size(44, 16)
        Me.lbPaccoDescr.TabIndex = 10
        Me.lbPaccoDescr.Text = "Descr."
        Me.lbPaccoDescr.Tooltip = ""
        Me.lbPaccoDescr.UseMnemonic = False
        '
        'lbNumPacco
        '
        Me.lbNumPacco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbNumPacco.AutoSize = True
        Me.lbNumPacco.BackColor = System.Drawing.Color.Transparent
        Me.lbNumPacco.Location = New System.Drawing.Point(133, 25)
        Me.lbNumPacco.Name = "lbNumPacco"
        Me.lbNumPacco.NTSDbField = ""
        Me.lbNumPacco.Size = New System.Drawing.Size(23, 18)
        Me.lbNumPacco.TabIndex = 9
        Me.lbNumPacco.Text = "n°"
        Me.lbNumPacco.Tooltip = ""
        Me.lbNumPacco.UseMnemonic = False
        '
        'lbInfoPacco
        '
        Me.lbInfoPacco.AutoSize = True
        Me.lbInfoPacco.BackColor = System.Drawing.Color.Transparent
        Me.lbInfoPacco.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbInfoPacco.Location = New System.Drawing.Point(3, 27)
        Me.lbInfoPacco.Name = "lbInfoPacco"
        Me.lbInfoPacco.NTSDbField = ""
        Me.lbInfoPacco.Size = New System.Drawing.Size(41, 16)
        Me.lbInfoPacco.TabIndex = 8
        Me.lbInfoPacco.Text = "Pacco"
        Me.lbInfoPacco.Tooltip = ""
        Me.lbInfoPacco.UseMnemonic = False
        '
        'cbSoloPacco
        '
        Me.cbSoloPacco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSoloPacco.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbSoloPacco.DataSource = Nothing
        Me.cbSoloPacco.DisplayMember = ""
        Me.cbSoloPacco.Location = New System.Drawing.Point(51, 22)
        Me.cbSoloPacco.Name = "cbSoloPacco"
        Me.cbSoloPacco.NTSDbField = ""
        Me.cbSoloPacco.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSoloPacco.Properties.Appearance.Options.UseFont = True
        Me.cbSoloPacco.Properties.AutoHeight = False
        Me.cbSoloPacco.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbSoloPacco.Properties.DropDownRows = 10
        Me.cbSoloPacco.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbSoloPacco.SelectedValue = ""
        Me.cbSoloPacco.Size = New System.Drawing.Size(76, 27)
        Me.cbSoloPacco.TabIndex = 1
        Me.cbSoloPacco.ValueMember = ""
        '
        'fmStampe
        '
        Me.fmStampe.AllowDrop = True
        Me.fmStampe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fmStampe.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmStampe.Appearance.Options.UseBackColor = True
        Me.fmStampe.Controls.Add(Me.cmdPack)
        Me.fmStampe.Controls.Add(Me.cmdSovraccolli)
        Me.fmStampe.Controls.Add(Me.ckTuttiPacchi)
        Me.fmStampe.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmStampe.Location = New System.Drawing.Point(3, 83)
        Me.fmStampe.Name = "fmStampe"
        Me.fmStampe.Size = New System.Drawing.Size(226, 54)
        Me.fmStampe.TabIndex = 7
        Me.fmStampe.Text = "Stampe"
        '
        'cmdPack
        '
        Me.cmdPack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPack.Appearance.Options.UseTextOptions = True
        Me.cmdPack.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdPack.ImageText = ""
        Me.cmdPack.Location = New System.Drawing.Point(151, 21)
        Me.cmdPack.Name = "cmdPack"
        Me.cmdPack.NTSContextMenu = Nothing
        Me.cmdPack.Size = New System.Drawing.Size(70, 30)
        Me.cmdPack.TabIndex = 8
        Me.cmdPack.Text = "Packing list"
        '
        'cmdSovraccolli
        '
        Me.cmdSovraccolli.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSovraccolli.ImageText = ""
        Me.cmdSovraccolli.Location = New System.Drawing.Point(81, 21)
        Me.cmdSovraccolli.Name = "cmdSovraccolli"
        Me.cmdSovraccolli.NTSContextMenu = Nothing
        Me.cmdSovraccolli.Size = New System.Drawing.Size(70, 30)
        Me.cmdSovraccolli.TabIndex = 8
        Me.cmdSovraccolli.Text = "Sovraccolli"
        '
        'ckTuttiPacchi
        '
        Me.ckTuttiPacchi.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckTuttiPacchi.EditValue = True
        Me.ckTuttiPacchi.Location = New System.Drawing.Point(5, 25)
        Me.ckTuttiPacchi.Name = "ckTuttiPacchi"
        Me.ckTuttiPacchi.NTSCheckValue = "S"
        Me.ckTuttiPacchi.NTSUnCheckValue = "N"
        Me.ckTuttiPacchi.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckTuttiPacchi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckTuttiPacchi.Properties.Appearance.Options.UseBackColor = True
        Me.ckTuttiPacchi.Properties.Appearance.Options.UseFont = True
        Me.ckTuttiPacchi.Properties.AutoHeight = False
        Me.ckTuttiPacchi.Properties.Caption = "Tutti"
        Me.ckTuttiPacchi.Size = New System.Drawing.Size(64, 21)
        Me.ckTuttiPacchi.TabIndex = 0
        '
        'lbNote
        '
        Me.lbNote.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbNote.BackColor = System.Drawing.Color.Transparent
        Me.lbNote.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNote.Location = New System.Drawing.Point(7, 189)
        Me.lbNote.Name = "lbNote"
        Me.lbNote.NTSDbField = ""
        Me.lbNote.Size = New System.Drawing.Size(228, 37)
        Me.lbNote.TabIndex = 9
        Me.lbNote.Text = "Qui vengono inserite le note da utilizzare come promemoria"
        Me.lbNote.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbNote.Tooltip = ""
        Me.lbNote.UseMnemonic = False
        '
        'cmdCancella
        '
        Me.cmdCancella.ImageText = ""
        Me.cmdCancella.Location = New System.Drawing.Point(3, 3)
        Me.cmdCancella.Name = "cmdCancella"
        Me.cmdCancella.NTSContextMenu = Nothing
        Me.cmdCancella.Size = New System.Drawing.Size(70, 40)
        Me.cmdCancella.TabIndex = 8
        Me.cmdCancella.Text = "Cancella"
        '
        'edMemBC
        '
        Me.edMemBC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edMemBC.Appearance.Options.UseTextOptions = True
        Me.edMemBC.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.edMemBC.ImageText = ""
        Me.edMemBC.Location = New System.Drawing.Point(167, 227)
        Me.edMemBC.Name = "edMemBC"
        Me.edMemBC.NTSContextMenu = Nothing
        Me.edMemBC.Size = New System.Drawing.Size(70, 40)
        Me.edMemBC.TabIndex = 6
        Me.edMemBC.Text = "Memorizza Barcode"
        '
        'ckBestFit
        '
        Me.ckBestFit.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ckBestFit.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckBestFit.Location = New System.Drawing.Point(75, 228)
        Me.ckBestFit.Name = "ckBestFit"
        Me.ckBestFit.NTSCheckValue = "S"
        Me.ckBestFit.NTSUnCheckValue = "N"
        Me.ckBestFit.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckBestFit.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckBestFit.Properties.Appearance.Options.UseBackColor = True
        Me.ckBestFit.Properties.Appearance.Options.UseFont = True
        Me.ckBestFit.Properties.Appearance.Options.UseTextOptions = True
        Me.ckBestFit.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ckBestFit.Properties.AutoHeight = False
        Me.ckBestFit.Properties.Caption = "Dimensione auto. col."
        Me.ckBestFit.Size = New System.Drawing.Size(90, 40)
        Me.ckBestFit.TabIndex = 5
        '
        'cmdIndOpz
        '
        Me.cmdIndOpz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdIndOpz.Appearance.Options.UseTextOptions = True
        Me.cmdIndOpz.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdIndOpz.Image = CType(resources.GetObject("cmdIndOpz.Image"), System.Drawing.Image)
        Me.cmdIndOpz.ImageText = ""
        Me.cmdIndOpz.Location = New System.Drawing.Point(3, 227)
        Me.cmdIndOpz.Name = "cmdIndOpz"
        Me.cmdIndOpz.NTSContextMenu = Nothing
        Me.cmdIndOpz.Size = New System.Drawing.Size(70, 40)
        Me.cmdIndOpz.TabIndex = 3
        '
        'cmdConcludi
        '
        Me.cmdConcludi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdConcludi.ImageText = ""
        Me.cmdConcludi.Location = New System.Drawing.Point(167, 3)
        Me.cmdConcludi.Name = "cmdConcludi"
        Me.cmdConcludi.NTSContextMenu = Nothing
        Me.cmdConcludi.Size = New System.Drawing.Size(70, 40)
        Me.cmdConcludi.TabIndex = 2
        Me.cmdConcludi.Text = "Concludi"
        '
        'cmdSospendi
        '
        Me.cmdSospendi.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdSospendi.ImageText = ""
        Me.cmdSospendi.Location = New System.Drawing.Point(85, 3)
        Me.cmdSospendi.Name = "cmdSospendi"
        Me.cmdSospendi.NTSContextMenu = Nothing
        Me.cmdSospendi.Size = New System.Drawing.Size(70, 40)
        Me.cmdSospendi.TabIndex = 1
        Me.cmdSospendi.Text = "Sospendi"
        '
        'lbPrelievo
        '
        Me.lbPrelievo.AutoSize = True
        Me.lbPrelievo.BackColor = System.Drawing.Color.Transparent
        Me.lbPrelievo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPrelievo.Location = New System.Drawing.Point(3, 2)
        Me.lbPrelievo.Name = "lbPrelievo"
        Me.lbPrelievo.NTSDbField = ""
        Me.lbPrelievo.Size = New System.Drawing.Size(49, 26)
        Me.lbPrelievo.TabIndex = 4
        Me.lbPrelievo.Text = "Nota di " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "prelievo:"
        Me.lbPrelievo.Tooltip = ""
        Me.lbPrelievo.UseMnemonic = False
        '
        'pnInformazioni
        '
        Me.pnInformazioni.AllowDrop = True
        Me.pnInformazioni.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnInformazioni.Appearance.Options.UseBackColor = True
        Me.pnInformazioni.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnInformazioni.Controls.Add(Me.cmdBarcode)
        Me.pnInformazioni.Controls.Add(Me.cmdEsisubic)
        Me.pnInformazioni.Controls.Add(Me.cmdEsistenza)
        Me.pnInformazioni.Controls.Add(Me.lbBarcode)
        Me.pnInformazioni.Controls.Add(Me.lbUbicArt)
        Me.pnInformazioni.Controls.Add(Me.lbEsistArt)
        Me.pnInformazioni.Controls.Add(Me.lbArticolo)
        Me.pnInformazioni.Controls.Add(Me.cmdDxInfo)
        Me.pnInformazioni.Controls.Add(Me.cmdSxInfo)
        Me.pnInformazioni.Controls.Add(Me.cmdSuInfo)
        Me.pnInformazioni.Controls.Add(Me.grInfo)
        Me.pnInformazioni.Controls.Add(Me.cmdGiuInfo)
        Me.pnInformazioni.Controls.Add(Me.cmdAnnullaInfo)
        Me.pnInformazioni.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnInformazioni.Enabled = False
        Me.pnInformazioni.Location = New System.Drawing.Point(489, 276)
        Me.pnInformazioni.Name = "pnInformazioni"
        Me.pnInformazioni.NTSActiveTrasparency = True
        Me.pnInformazioni.Size = New System.Drawing.Size(240, 270)
        Me.pnInformazioni.TabIndex = 29
    End Sub


End Class
