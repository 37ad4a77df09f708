Imports SytaVan.CMN__LIN
Imports SytaVan.CLS__CPAZI
Imports SytaVan.CLS__STRINGS
Imports SytaVan.CLS_XMLDB


Partial Public Class FRMRMPICK

    Inherits FRM__CHIL

    Private Sub InitializeComponentApriPick()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMRMPICK))
        '
        'dd_coddest
        '
        Me.dd_coddest.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.dd_coddest.Caption = "Dest."
        Me.dd_coddest.Enabled = True
        Me.dd_coddest.FieldName = "dd_coddest"
        Me.dd_coddest.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.dd_coddest.Name = "dd_coddest"
        Me.dd_coddest.NTSRepositoryComboBox = Nothing
        Me.dd_coddest.NTSRepositoryItemCheck = Nothing
        Me.dd_coddest.NTSRepositoryItemMemo = Nothing
        Me.dd_coddest.NTSRepositoryItemText = Nothing
        Me.dd_coddest.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.dd_coddest.OptionsFilter.AllowFilter = False
        Me.dd_coddest.Visible = True
        Me.dd_coddest.VisibleIndex = 8
        Me.dd_coddest.Width = 54
        '
        'dd_nomdest
        '
        Me.dd_nomdest.AppearanceCell.Options.UseBackColor = True
        Me.dd_nomdest.AppearanceCell.Options.UseTextOptions = True
        Me.dd_nomdest.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.dd_nomdest.Caption = "Desc. Dest."
        Me.dd_nomdest.Enabled = True
        Me.dd_nomdest.FieldName = "dd_nomdest"
        Me.dd_nomdest.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.dd_nomdest.Name = "dd_nomdest"
        Me.dd_nomdest.NTSRepositoryComboBox = Nothing
        Me.dd_nomdest.NTSRepositoryItemCheck = Nothing
        Me.dd_nomdest.NTSRepositoryItemMemo = Nothing
        Me.dd_nomdest.NTSRepositoryItemText = Nothing
        Me.dd_nomdest.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.dd_nomdest.OptionsFilter.AllowFilter = False
        Me.dd_nomdest.Visible = True
        Me.dd_nomdest.VisibleIndex = 9
        Me.dd_nomdest.Width = 54
        '
        'pnApri
        '
        Me.pnApri.AllowDrop = True
        Me.pnApri.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnApri.Appearance.Options.UseBackColor = True
        Me.pnApri.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnApri.Controls.Add(Me.ckTuttiOperat)
        Me.pnApri.Controls.Add(Me.cmdDxApri)
        Me.pnApri.Controls.Add(Me.cmdSxApri)
        Me.pnApri.Controls.Add(Me.cmdGiuApri)
        Me.pnApri.Controls.Add(Me.cmdSuApri)
        Me.pnApri.Controls.Add(Me.lbApri)
        Me.pnApri.Controls.Add(Me.cmdAnnullaApri)
        Me.pnApri.Controls.Add(Me.cmdConfermaApri)
        Me.pnApri.Controls.Add(Me.grApri)
        Me.pnApri.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnApri.Location = New System.Drawing.Point(488, 0)
        Me.pnApri.Name = "pnApri"
        Me.pnApri.NTSActiveTrasparency = True
        Me.pnApri.Size = New System.Drawing.Size(240, 270)
        Me.pnApri.TabIndex = 23
        Me.pnApri.Text = "NtsPanel2"
        Me.pnApri.Visible = False
        '
        'ckTuttiOperat
        '
        Me.ckTuttiOperat.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ckTuttiOperat.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckTuttiOperat.Location = New System.Drawing.Point(73, 227)
        Me.ckTuttiOperat.Name = "ckTuttiOperat"
        Me.ckTuttiOperat.NTSCheckValue = "S"
        Me.ckTuttiOperat.NTSUnCheckValue = "N"
        Me.ckTuttiOperat.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckTuttiOperat.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckTuttiOperat.Properties.Appearance.Options.UseBackColor = True
        Me.ckTuttiOperat.Properties.Appearance.Options.UseFont = True
        Me.ckTuttiOperat.Properties.Appearance.Options.UseTextOptions = True
        Me.ckTuttiOperat.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.ckTuttiOperat.Properties.AutoHeight = False
        Me.ckTuttiOperat.Properties.Caption = "Mostra tutti gli operatori"
        Me.ckTuttiOperat.Size = New System.Drawing.Size(94, 40)
        Me.ckTuttiOperat.TabIndex = 8
        '
        'cmdDxApri
        '
        Me.cmdDxApri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDxApri.Appearance.Options.UseTextOptions = True
        Me.cmdDxApri.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdDxApri.Image = CType(resources.GetObject("cmdDxApri.Image"), System.Drawing.Image)
        Me.cmdDxApri.ImageText = ""
        Me.cmdDxApri.Location = New System.Drawing.Point(197, 185)
        Me.cmdDxApri.Name = "cmdDxApri"
        Me.cmdDxApri.NTSContextMenu = Nothing
        Me.cmdDxApri.Size = New System.Drawing.Size(40, 40)
        Me.cmdDxApri.TabIndex = 31
        '
        'cmdSxApri
        '
        Me.cmdSxApri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSxApri.Appearance.Options.UseTextOptions = True
        Me.cmdSxApri.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdSxApri.Image = CType(resources.GetObject("cmdSxApri.Image"), System.Drawing.Image)
        Me.cmdSxApri.ImageText = ""
        Me.cmdSxApri.Location = New System.Drawing.Point(156, 185)
        Me.cmdSxApri.Name = "cmdSxApri"
        Me.cmdSxApri.NTSContextMenu = Nothing
        Me.cmdSxApri.Size = New System.Drawing.Size(40, 40)
        Me.cmdSxApri.TabIndex = 30
        '
        'cmdGiuApri
        '
        Me.cmdGiuApri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdGiuApri.Appearance.Options.UseTextOptions = True
        Me.cmdGiuApri.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdGiuApri.Image = CType(resources.GetObject("cmdGiuApri.Image"), System.Drawing.Image)
        Me.cmdGiuApri.ImageText = ""
        Me.cmdGiuApri.Location = New System.Drawing.Point(44, 185)
        Me.cmdGiuApri.Name = "cmdGiuApri"
        Me.cmdGiuApri.NTSContextMenu = Nothing
        Me.cmdGiuApri.Size = New System.Drawing.Size(40, 40)
        Me.cmdGiuApri.TabIndex = 29
        '
        'cmdSuApri
        '
        Me.cmdSuApri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSuApri.Appearance.Options.UseTextOptions = True
        Me.cmdSuApri.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdSuApri.Image = CType(resources.GetObject("cmdSuApri.Image"), System.Drawing.Image)
        Me.cmdSuApri.ImageText = ""
        Me.cmdSuApri.Location = New System.Drawing.Point(3, 185)
        Me.cmdSuApri.Name = "cmdSuApri"
        Me.cmdSuApri.NTSContextMenu = Nothing
        Me.cmdSuApri.Size = New System.Drawing.Size(40, 40)
        Me.cmdSuApri.TabIndex = 28
        '
        'lbApri
        '
        Me.lbApri.AutoSize = True
        Me.lbApri.BackColor = System.Drawing.Color.Transparent
        Me.lbApri.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbApri.Location = New System.Drawing.Point(3, 4)
        Me.lbApri.Name = "lbApri"
        Me.lbApri.NTSDbField = ""
        Me.lbApri.Size = New System.Drawing.Size(36, 16)
        Me.lbApri.TabIndex = 27
        Me.lbApri.Text = "Apri:"
        Me.lbApri.Tooltip = ""
        Me.lbApri.UseMnemonic = False
        '
        'cmdAnnullaApri
        '
        Me.cmdAnnullaApri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnullaApri.Image = CType(resources.GetObject("cmdAnnullaApri.Image"), System.Drawing.Image)
        Me.cmdAnnullaApri.ImageText = ""
        Me.cmdAnnullaApri.Location = New System.Drawing.Point(3, 227)
        Me.cmdAnnullaApri.Name = "cmdAnnullaApri"
        Me.cmdAnnullaApri.NTSContextMenu = Nothing
        Me.cmdAnnullaApri.Size = New System.Drawing.Size(70, 40)
        Me.cmdAnnullaApri.TabIndex = 28
        '
        'cmdConfermaApri
        '
        Me.cmdConfermaApri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdConfermaApri.Image = CType(resources.GetObject("cmdConfermaApri.Image"), System.Drawing.Image)
        Me.cmdConfermaApri.ImageText = ""
        Me.cmdConfermaApri.Location = New System.Drawing.Point(167, 227)
        Me.cmdConfermaApri.Name = "cmdConfermaApri"
        Me.cmdConfermaApri.NTSContextMenu = Nothing
        Me.cmdConfermaApri.Size = New System.Drawing.Size(70, 40)
        Me.cmdConfermaApri.TabIndex = 27
        '
        'grApri
        '
        Me.grApri.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grApri.EmbeddedNavigator.Name = ""
        Me.grApri.Location = New System.Drawing.Point(3, 22)
        Me.grApri.MainView = Me.grvApri
        Me.grApri.Name = "grApri"
        Me.grApri.Size = New System.Drawing.Size(234, 162)
        Me.grApri.TabIndex = 26
        Me.grApri.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvApri})
        '
        'grvApri
        '
        Me.grvApri.ActiveFilterEnabled = False
        Me.grvApri.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.xx_codpick, Me.xx_desvett, Me.xx_descr1, Me.tb_opnomest, Me.xx_magaz, Me.xx_tiporkp, Me.xx_note, Me.xx_cap1, Me.xx_citta1, Me.xx_coddest, Me.xx_nomdest})
        Me.grvApri.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
        Me.grvApri.Enabled = False
        Me.grvApri.GridControl = Me.grApri
        Me.grvApri.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvApri.MinRowHeight = 14
        Me.grvApri.Name = "grvApri"
        Me.grvApri.NTSAllowDelete = True
        Me.grvApri.NTSAllowInsert = True
        Me.grvApri.NTSAllowUpdate = True
        Me.grvApri.NTSMenuContext = Nothing
        Me.grvApri.OptionsBehavior.Editable = False
        Me.grvApri.OptionsCustomization.AllowRowSizing = True
        Me.grvApri.OptionsFilter.AllowFilterEditor = False
        Me.grvApri.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvApri.OptionsNavigation.UseTabKey = False
        Me.grvApri.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvApri.OptionsView.ColumnAutoWidth = False
        Me.grvApri.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvApri.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvApri.OptionsView.ShowGroupPanel = False
        Me.grvApri.OptionsView.ShowIndicator = False
        Me.grvApri.RowHeight = 14
        '
        'xx_codpick
        '
        Me.xx_codpick.AppearanceCell.Options.UseBackColor = True
        Me.xx_codpick.AppearanceCell.Options.UseTextOptions = True
        Me.xx_codpick.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_codpick.Caption = "ID"
        Me.xx_codpick.Enabled = True
        Me.xx_codpick.FieldName = "xx_codpick"
        Me.xx_codpick.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_codpick.Name = "xx_codpick"
        Me.xx_codpick.NTSRepositoryComboBox = Nothing
        Me.xx_codpick.NTSRepositoryItemCheck = Nothing
        Me.xx_codpick.NTSRepositoryItemMemo = Nothing
        Me.xx_codpick.NTSRepositoryItemText = Nothing
        Me.xx_codpick.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.xx_codpick.OptionsFilter.AllowFilter = False
        Me.xx_codpick.Visible = True
        Me.xx_codpick.VisibleIndex = 0
        Me.xx_codpick.Width = 54
        '
        'xx_desvett
        '
        Me.xx_desvett.AppearanceCell.Options.UseBackColor = True
        Me.xx_desvett.AppearanceCell.Options.UseTextOptions = True
        Me.xx_desvett.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_desvett.Caption = "Vett"
        Me.xx_desvett.Enabled = True
        Me.xx_desvett.FieldName = "xx_desvett"
        Me.xx_desvett.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_desvett.Name = "xx_desvett"
        Me.xx_desvett.NTSRepositoryComboBox = Nothing
        Me.xx_desvett.NTSRepositoryItemCheck = Nothing
        Me.xx_desvett.NTSRepositoryItemMemo = Nothing
        Me.xx_desvett.NTSRepositoryItemText = Nothing
        Me.xx_desvett.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.xx_desvett.OptionsFilter.AllowFilter = False
        Me.xx_desvett.Visible = True
        Me.xx_desvett.VisibleIndex = 1
        Me.xx_desvett.Width = 47
        '
        'xx_descr1
        '
        Me.xx_descr1.AppearanceCell.Options.UseBackColor = True
        Me.xx_descr1.AppearanceCell.Options.UseTextOptions = True
        Me.xx_descr1.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_descr1.Caption = "Conto"
        Me.xx_descr1.Enabled = True
        Me.xx_descr1.FieldName = "xx_descr1"
        Me.xx_descr1.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_descr1.Name = "xx_descr1"
        Me.xx_descr1.NTSRepositoryComboBox = Nothing
        Me.xx_descr1.NTSRepositoryItemCheck = Nothing
        Me.xx_descr1.NTSRepositoryItemMemo = Nothing
        Me.xx_descr1.NTSRepositoryItemText = Nothing
        Me.xx_descr1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.xx_descr1.OptionsFilter.AllowFilter = False
        Me.xx_descr1.Visible = True
        Me.xx_descr1.VisibleIndex = 2
        Me.xx_descr1.Width = 34
        '
        'tb_opnomest
        '
        Me.tb_opnomest.AppearanceCell.Options.UseBackColor = True
        Me.tb_opnomest.AppearanceCell.Options.UseTextOptions = True
        Me.tb_opnomest.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.tb_opnomest.Caption = "Nome"
        Me.tb_opnomest.Enabled = True
        Me.tb_opnomest.FieldName = "tp_opnomest"
        Me.tb_opnomest.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tb_opnomest.Name = "tb_opnomest"
        Me.tb_opnomest.NTSRepositoryComboBox = Nothing
        Me.tb_opnomest.NTSRepositoryItemCheck = Nothing
        Me.tb_opnomest.NTSRepositoryItemMemo = Nothing
        Me.tb_opnomest.NTSRepositoryItemText = Nothing
        Me.tb_opnomest.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.tb_opnomest.OptionsFilter.AllowFilter = False
        Me.tb_opnomest.Visible = True
        Me.tb_opnomest.VisibleIndex = 3
        Me.tb_opnomest.Width = 60
        '
        'xx_magaz
        '
        Me.xx_magaz.AppearanceCell.Options.UseBackColor = True
        Me.xx_magaz.AppearanceCell.Options.UseTextOptions = True
        Me.xx_magaz.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_magaz.Caption = "Mag"
        Me.xx_magaz.Enabled = True
        Me.xx_magaz.FieldName = "xx_magaz"
        Me.xx_magaz.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_magaz.Name = "xx_magaz"
        Me.xx_magaz.NTSRepositoryComboBox = Nothing
        Me.xx_magaz.NTSRepositoryItemCheck = Nothing
        Me.xx_magaz.NTSRepositoryItemMemo = Nothing
        Me.xx_magaz.NTSRepositoryItemText = Nothing
        Me.xx_magaz.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.xx_magaz.OptionsFilter.AllowFilter = False
        Me.xx_magaz.Visible = True
        Me.xx_magaz.VisibleIndex = 5
        Me.xx_magaz.Width = 34
        '
        'xx_tiporkp
        '
        Me.xx_tiporkp.AppearanceCell.Options.UseBackColor = True
        Me.xx_tiporkp.AppearanceCell.Options.UseTextOptions = True
        Me.xx_tiporkp.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_tiporkp.Caption = "Tipo"
        Me.xx_tiporkp.Enabled = True
        Me.xx_tiporkp.FieldName = "xx_tiporkp"
        Me.xx_tiporkp.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_tiporkp.Name = "xx_tiporkp"
        Me.xx_tiporkp.NTSRepositoryComboBox = Nothing
        Me.xx_tiporkp.NTSRepositoryItemCheck = Nothing
        Me.xx_tiporkp.NTSRepositoryItemMemo = Nothing
        Me.xx_tiporkp.NTSRepositoryItemText = Nothing
        Me.xx_tiporkp.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.xx_tiporkp.OptionsFilter.AllowFilter = False
        Me.xx_tiporkp.Visible = True
        Me.xx_tiporkp.VisibleIndex = 4
        Me.xx_tiporkp.Width = 34
        '
        'xx_note
        '
        Me.xx_note.AppearanceCell.Options.UseBackColor = True
        Me.xx_note.AppearanceCell.Options.UseTextOptions = True
        Me.xx_note.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_note.Caption = "Note"
        Me.xx_note.Enabled = True
        Me.xx_note.FieldName = "xx_note"
        Me.xx_note.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_note.Name = "xx_note"
        Me.xx_note.NTSRepositoryComboBox = Nothing
        Me.xx_note.NTSRepositoryItemCheck = Nothing
        Me.xx_note.NTSRepositoryItemMemo = Nothing
        Me.xx_note.NTSRepositoryItemText = Nothing
        Me.xx_note.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.xx_note.OptionsFilter.AllowFilter = False
        Me.xx_note.Visible = True
        Me.xx_note.VisibleIndex = 6
        Me.xx_note.Width = 80
        '
        'xx_cap1
        '
        Me.xx_cap1.AppearanceCell.Options.UseBackColor = True
        Me.xx_cap1.AppearanceCell.Options.UseTextOptions = True
        Me.xx_cap1.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_cap1.Caption = "Cap"
        Me.xx_cap1.Enabled = True
        Me.xx_cap1.FieldName = "xx_cap1"
        Me.xx_cap1.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_cap1.Name = "xx_cap1"
        Me.xx_cap1.NTSRepositoryComboBox = Nothing
        Me.xx_cap1.NTSRepositoryItemCheck = Nothing
        Me.xx_cap1.NTSRepositoryItemMemo = Nothing
        Me.xx_cap1.NTSRepositoryItemText = Nothing
        Me.xx_cap1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.xx_cap1.OptionsFilter.AllowFilter = False
        Me.xx_cap1.Visible = True
        Me.xx_cap1.VisibleIndex = 7
        Me.xx_cap1.Width = 54
        '
        'xx_citta1
        '
        Me.xx_citta1.AppearanceCell.Options.UseBackColor = True
        Me.xx_citta1.AppearanceCell.Options.UseTextOptions = True
        Me.xx_citta1.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_citta1.Caption = "Città"
        Me.xx_citta1.Enabled = True
        Me.xx_citta1.FieldName = "xx_citta1"
        Me.xx_citta1.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_citta1.Name = "xx_citta1"
        Me.xx_citta1.NTSRepositoryComboBox = Nothing
        Me.xx_citta1.NTSRepositoryItemCheck = Nothing
        Me.xx_citta1.NTSRepositoryItemMemo = Nothing
        Me.xx_citta1.NTSRepositoryItemText = Nothing
        Me.xx_citta1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.xx_citta1.OptionsFilter.AllowFilter = False
        Me.xx_citta1.Visible = True
        Me.xx_citta1.VisibleIndex = 8
        Me.xx_citta1.Width = 54
        '
        'xx_coddest
        '
        Me.xx_coddest.AppearanceCell.Options.UseBackColor = True
        Me.xx_coddest.AppearanceCell.Options.UseTextOptions = True
        Me.xx_coddest.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_coddest.Caption = "Dest."
        Me.xx_coddest.Enabled = True
        Me.xx_coddest.FieldName = "xx_coddest"
        Me.xx_coddest.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_coddest.Name = "xx_coddest"
        Me.xx_coddest.NTSRepositoryComboBox = Nothing
        Me.xx_coddest.NTSRepositoryItemCheck = Nothing
        Me.xx_coddest.NTSRepositoryItemMemo = Nothing
        Me.xx_coddest.NTSRepositoryItemText = Nothing
        Me.xx_coddest.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.xx_coddest.OptionsFilter.AllowFilter = False
        Me.xx_coddest.Visible = True
        Me.xx_coddest.VisibleIndex = 9
        Me.xx_coddest.Width = 54
        '
        'xx_nomdest
        '
        Me.xx_nomdest.AppearanceCell.Options.UseBackColor = True
        Me.xx_nomdest.AppearanceCell.Options.UseTextOptions = True
        Me.xx_nomdest.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_nomdest.Caption = "Desc. Dest."
        Me.xx_nomdest.Enabled = True
        Me.xx_nomdest.FieldName = "xx_nomdest"
        Me.xx_nomdest.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_nomdest.Name = "xx_nomdest"
        Me.xx_nomdest.NTSRepositoryComboBox = Nothing
        Me.xx_nomdest.NTSRepositoryItemCheck = Nothing
        Me.xx_nomdest.NTSRepositoryItemMemo = Nothing
        Me.xx_nomdest.NTSRepositoryItemText = Nothing
        Me.xx_nomdest.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.xx_nomdest.OptionsFilter.AllowFilter = False
        Me.xx_nomdest.Visible = True
        Me.xx_nomdest.VisibleIndex = 10
        Me.xx_nomdest.Width = 54
        '
        'ckStampa
        '
        Me.ckStampa.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ckStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ckStampa.EditValue = True
        Me.ckStampa.Location = New System.Drawing.Point(72, 183)
        Me.ckStampa.Name = "ckStampa"
        Me.ckStampa.NTSCheckValue = "S"
        Me.ckStampa.NTSUnCheckValue = "N"
        Me.ckStampa.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStampa.Properties.Appearance.Options.UseBackColor = True
        Me.ckStampa.Properties.AutoHeight = False
        Me.ckStampa.Properties.Caption = "Stampa"
        Me.ckStampa.Size = New System.Drawing.Size(94, 34)
        Me.ckStampa.TabIndex = 16
        Me.ckStampa.Visible = False
        '
        'pnPick
        '
        Me.pnPick.AllowDrop = True
        Me.pnPick.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnPick.Appearance.Options.UseBackColor = True
        Me.pnPick.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnPick.Controls.Add(Me.grPick)
        Me.pnPick.Controls.Add(Me.lbFiltro)
        Me.pnPick.Controls.Add(Me.pnArtico)
        Me.pnPick.Controls.Add(Me.pnMenu)
        Me.pnPick.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnPick.Location = New System.Drawing.Point(732, 0)
        Me.pnPick.Name = "pnPick"
        Me.pnPick.NTSActiveTrasparency = True
        Me.pnPick.Size = New System.Drawing.Size(240, 270)
        Me.pnPick.TabIndex = 23
        Me.pnPick.Text = "NtsPanel3"
        Me.pnPick.Visible = False
        '
        'grPick
        '
        Me.grPick.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grPick.EmbeddedNavigator.Name = ""
        Me.grPick.Location = New System.Drawing.Point(3, 32)
        Me.grPick.MainView = Me.grvPick
        Me.grPick.Name = "grPick"
        Me.grPick.Size = New System.Drawing.Size(234, 178)
        Me.grPick.TabIndex = 30
        Me.grPick.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvPick})
        '
        'grvPick
        '
        Me.grvPick.ActiveFilterEnabled = False
        Me.grvPick.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.mp_codart, Me.xx_descr, Me.mp_fase, Me.mp_commeca, Me.mp_codalflot, Me.mp_matric, Me.mp_tctaglia, Me.mp_ump, Me.mp_quant, Me.mp_quantriscr, Me.mp_unmis, Me.mp_colli, Me.mp_colliriscr, Me.mp_ubicaz, Me.xx_ubica, Me.xx_ubicm, Me.xx_status, Me.xx_codnomc, Me.xx_proposta})
        Me.grvPick.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
        Me.grvPick.Enabled = False
        Me.grvPick.GridControl = Me.grPick
        Me.grvPick.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvPick.MinRowHeight = 14
        Me.grvPick.Name = "grvPick"
        Me.grvPick.NTSAllowDelete = True
        Me.grvPick.NTSAllowInsert = True
        Me.grvPick.NTSAllowUpdate = True
        Me.grvPick.NTSMenuContext = Nothing
        Me.grvPick.OptionsBehavior.Editable = False
        Me.grvPick.OptionsCustomization.AllowRowSizing = True
        Me.grvPick.OptionsFilter.AllowFilterEditor = False
        Me.grvPick.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvPick.OptionsNavigation.UseTabKey = False
        Me.grvPick.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvPick.OptionsView.ColumnAutoWidth = False
        Me.grvPick.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvPick.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvPick.OptionsView.ShowGroupPanel = False
        Me.grvPick.OptionsView.ShowIndicator = False
        Me.grvPick.RowHeight = 14
        '
        'mp_codart
        '
        Me.mp_codart.AppearanceCell.Options.UseBackColor = True
        Me.mp_codart.AppearanceCell.Options.UseTextOptions = True
        Me.mp_codart.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_codart.Caption = "Art."
        Me.mp_codart.Enabled = True
        Me.mp_codart.FieldName = "mp_codart"
        Me.mp_codart.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_codart.Name = "mp_codart"
        Me.mp_codart.NTSRepositoryComboBox = Nothing
        Me.mp_codart.NTSRepositoryItemCheck = Nothing
        Me.mp_codart.NTSRepositoryItemMemo = Nothing
        Me.mp_codart.NTSRepositoryItemText = Nothing
        Me.mp_codart.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.mp_codart.OptionsFilter.AllowFilter = False
        Me.mp_codart.Visible = True
        Me.mp_codart.VisibleIndex = 0
        Me.mp_codart.Width = 54
        '
        'xx_descr
        '
        Me.xx_descr.AppearanceCell.Options.UseBackColor = True
        Me.xx_descr.AppearanceCell.Options.UseTextOptions = True
        Me.xx_descr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_descr.Caption = "Desc."
        Me.xx_descr.Enabled = True
        Me.xx_descr.FieldName = "xx_descr"
        Me.xx_descr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_descr.Name = "xx_descr"
        Me.xx_descr.NTSRepositoryComboBox = Nothing
        Me.xx_descr.NTSRepositoryItemCheck = Nothing
        Me.xx_descr.NTSRepositoryItemMemo = Nothing
        Me.xx_descr.NTSRepositoryItemText = Nothing
        Me.xx_descr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.xx_descr.OptionsFilter.AllowFilter = False
        Me.xx_descr.Width = 100
        '
        'mp_fase
        '
        Me.mp_fase.AppearanceCell.Options.UseBackColor = True
        Me.mp_fase.AppearanceCell.Options.UseTextOptions = True
        Me.mp_fase.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_fase.Caption = "Fase"
        Me.mp_fase.Enabled = True
        Me.mp_fase.FieldName = "mp_fase"
        Me.mp_fase.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_fase.Name = "mp_fase"
        Me.mp_fase.NTSRepositoryComboBox = Nothing
        Me.mp_fase.NTSRepositoryItemCheck = Nothing
        Me.mp_fase.NTSRepositoryItemMemo = Nothing
        Me.mp_fase.NTSRepositoryItemText = Nothing
        Me.mp_fase.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.mp_fase.OptionsFilter.AllowFilter = False
        Me.mp_fase.Visible = True
        Me.mp_fase.VisibleIndex = 1
        Me.mp_fase.Width = 47
        '
        'mp_commeca
        '
        Me.mp_commeca.AppearanceCell.Options.UseBackColor = True
        Me.mp_commeca.AppearanceCell.Options.UseTextOptions = True
        Me.mp_commeca.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_commeca.Caption = "Comm."
        Me.mp_commeca.Enabled = True
        Me.mp_commeca.FieldName = "mp_commeca"
        Me.mp_commeca.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_commeca.Name = "mp_commeca"
        Me.mp_commeca.NTSRepositoryComboBox = Nothing
        Me.mp_commeca.NTSRepositoryItemCheck = Nothing
        Me.mp_commeca.NTSRepositoryItemMemo = Nothing
        Me.mp_commeca.NTSRepositoryItemText = Nothing
        Me.mp_commeca.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.mp_commeca.OptionsFilter.AllowFilter = False
        Me.mp_commeca.Visible = True
        Me.mp_commeca.VisibleIndex = 2
        Me.mp_commeca.Width = 34
        '
        'mp_codalflot
        '
        Me.mp_codalflot.AppearanceCell.Options.UseBackColor = True
        Me.mp_codalflot.AppearanceCell.Options.UseTextOptions = True
        Me.mp_codalflot.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_codalflot.Caption = "Lotto"
        Me.mp_codalflot.Enabled = True
        Me.mp_codalflot.FieldName = "mp_codalflot"
        Me.mp_codalflot.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_codalflot.Name = "mp_codalflot"
        Me.mp_codalflot.NTSRepositoryComboBox = Nothing
        Me.mp_codalflot.NTSRepositoryItemCheck = Nothing
        Me.mp_codalflot.NTSRepositoryItemMemo = Nothing
        Me.mp_codalflot.NTSRepositoryItemText = Nothing
        Me.mp_codalflot.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.mp_codalflot.OptionsFilter.AllowFilter = False
        Me.mp_codalflot.Visible = True
        Me.mp_codalflot.VisibleIndex = 14
        '
        'mp_matric
        '
        Me.mp_matric.AppearanceCell.Options.UseBackColor = True
        Me.mp_matric.AppearanceCell.Options.UseTextOptions = True
        Me.mp_matric.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_matric.Caption = "Matric"
        Me.mp_matric.Enabled = True
        Me.mp_matric.FieldName = "mp_matric"
        Me.mp_matric.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_matric.Name = "mp_matric"
        Me.mp_matric.NTSRepositoryComboBox = Nothing
        Me.mp_matric.NTSRepositoryItemCheck = Nothing
        Me.mp_matric.NTSRepositoryItemMemo = Nothing
        Me.mp_matric.NTSRepositoryItemText = Nothing
        Me.mp_matric.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.mp_matric.OptionsFilter.AllowFilter = False
        Me.mp_matric.Visible = True
        Me.mp_matric.VisibleIndex = 3
        Me.mp_matric.Width = 60
        '
        'mp_tctaglia
        '
        Me.mp_tctaglia.AppearanceCell.Options.UseBackColor = True
        Me.mp_tctaglia.AppearanceCell.Options.UseTextOptions = True
        Me.mp_tctaglia.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_tctaglia.Caption = "Taglia"
        Me.mp_tctaglia.Enabled = True
        Me.mp_tctaglia.FieldName = "mp_tctaglia"
        Me.mp_tctaglia.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_tctaglia.Name = "mp_tctaglia"
        Me.mp_tctaglia.NTSRepositoryComboBox = Nothing
        Me.mp_tctaglia.NTSRepositoryItemCheck = Nothing
        Me.mp_tctaglia.NTSRepositoryItemMemo = Nothing
        Me.mp_tctaglia.NTSRepositoryItemText = Nothing
        Me.mp_tctaglia.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.mp_tctaglia.OptionsFilter.AllowFilter = False
        Me.mp_tctaglia.Visible = True
        Me.mp_tctaglia.VisibleIndex = 4
        Me.mp_tctaglia.Width = 60
        '
        'mp_ump
        '
        Me.mp_ump.AppearanceCell.Options.UseBackColor = True
        Me.mp_ump.AppearanceCell.Options.UseTextOptions = True
        Me.mp_ump.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_ump.Caption = "UMP"
        Me.mp_ump.Enabled = True
        Me.mp_ump.FieldName = "mp_ump"
        Me.mp_ump.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_ump.Name = "mp_ump"
        Me.mp_ump.NTSRepositoryComboBox = Nothing
        Me.mp_ump.NTSRepositoryItemCheck = Nothing
        Me.mp_ump.NTSRepositoryItemMemo = Nothing
        Me.mp_ump.NTSRepositoryItemText = Nothing
        Me.mp_ump.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.mp_ump.OptionsFilter.AllowFilter = False
        Me.mp_ump.Visible = True
        Me.mp_ump.VisibleIndex = 5
        Me.mp_ump.Width = 60
        '
        'mp_quant
        '
        Me.mp_quant.AppearanceCell.Options.UseBackColor = True
        Me.mp_quant.AppearanceCell.Options.UseTextOptions = True
        Me.mp_quant.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_quant.Caption = "Qta"
        Me.mp_quant.Enabled = True
        Me.mp_quant.FieldName = "mp_quant"
        Me.mp_quant.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_quant.Name = "mp_quant"
        Me.mp_quant.NTSRepositoryComboBox = Nothing
        Me.mp_quant.NTSRepositoryItemCheck = Nothing
        Me.mp_quant.NTSRepositoryItemMemo = Nothing
        Me.mp_quant.NTSRepositoryItemText = Nothing
        Me.mp_quant.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.mp_quant.OptionsFilter.AllowFilter = False
        Me.mp_quant.Visible = True
        Me.mp_quant.VisibleIndex = 6
        Me.mp_quant.Width = 60
        '
        'mp_quantriscr
        '
        Me.mp_quantriscr.AppearanceCell.Options.UseBackColor = True
        Me.mp_quantriscr.AppearanceCell.Options.UseTextOptions = True
        Me.mp_quantriscr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_quantriscr.Caption = "Qta risc"
        Me.mp_quantriscr.Enabled = True
        Me.mp_quantriscr.FieldName = "mp_quantriscr"
        Me.mp_quantriscr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_quantriscr.Name = "mp_quantriscr"
        Me.mp_quantriscr.NTSRepositoryComboBox = Nothing
        Me.mp_quantriscr.NTSRepositoryItemCheck = Nothing
        Me.mp_quantriscr.NTSRepositoryItemMemo = Nothing
        Me.mp_quantriscr.NTSRepositoryItemText = Nothing

    End Sub

End Class
