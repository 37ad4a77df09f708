Partial Class FRMRMPICK
    Inherits SytaVan.FRM__CHIL


    Private Sub InitializeComponentPannelloEstremi()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMRMPICK))
        Me.cmdCancQta.ImageText = ""
        Me.cmdCancQta.Location = New System.Drawing.Point(209, 13)
        Me.cmdCancQta.Name = "cmdCancQta"
        Me.cmdCancQta.NTSContextMenu = Nothing
        Me.cmdCancQta.Size = New System.Drawing.Size(29, 29)
        Me.cmdCancQta.TabIndex = 15
        Me.edQta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.edQta.Cursor = System.Windows.Forms.Cursors.Default
        Me.edQta.EditValue = "0"
        Me.edQta.Location = New System.Drawing.Point(114, 15)
        Me.edQta.Name = "edQta"
        Me.edQta.NTSDbField = ""
        Me.edQta.NTSFormat = "0"
        Me.edQta.NTSForzaVisZoom = False
        Me.edQta.NTSOldValue = ""
        Me.edQta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edQta.Properties.Appearance.Options.UseFont = True
        Me.edQta.Properties.Appearance.Options.UseTextOptions = True
        Me.edQta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edQta.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edQta.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edQta.Properties.AutoHeight = False
        Me.edQta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edQta.Properties.MaxLength = 65536
        Me.edQta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edQta.Size = New System.Drawing.Size(94, 26)
        Me.edQta.TabIndex = 29
        Me.lbLottoQta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lbLottoQta.BackColor = System.Drawing.Color.Transparent
        Me.lbLottoQta.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbLottoQta.Location = New System.Drawing.Point(111, 0)
        Me.lbLottoQta.Name = "lbLottoQta"
        Me.lbLottoQta.NTSDbField = ""
        Me.lbLottoQta.Size = New System.Drawing.Size(129, 44)
        Me.lbLottoQta.TabIndex = 28
        Me.lbLottoQta.Text = "Qta: max:"
        Me.lbLottoQta.Tooltip = ""
        Me.lbLottoQta.UseMnemonic = False

        '
        'cmdIndQta
        '
        Me.cmdIndQta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdIndQta.Appearance.Options.UseTextOptions = True
        Me.cmdIndQta.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdIndQta.Image = CType(resources.GetObject("cmdIndQta.Image"), System.Drawing.Image)
        Me.cmdIndQta.ImageText = ""
        Me.cmdIndQta.Location = New System.Drawing.Point(3, 1)
        Me.cmdIndQta.Name = "cmdIndQta"
        Me.cmdIndQta.NTSContextMenu = Nothing
        Me.cmdIndQta.Size = New System.Drawing.Size(57, 40)
        Me.cmdIndQta.TabIndex = 10
        '
        'pnEstremi
        '
        Me.pnEstremi.AllowDrop = True
        Me.pnEstremi.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnEstremi.Appearance.Options.UseBackColor = True
        Me.pnEstremi.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnEstremi.Controls.Add(Me.lbChiusa)
        Me.pnEstremi.Controls.Add(Me.edColli)
        Me.pnEstremi.Controls.Add(Me.edLordo)
        Me.pnEstremi.Controls.Add(Me.edNetto)
        Me.pnEstremi.Controls.Add(Me.lbLordo)
        Me.pnEstremi.Controls.Add(Me.lbColli)
        Me.pnEstremi.Controls.Add(Me.lbNetto)
        Me.pnEstremi.Controls.Add(Me.cmdGrigliaEstremi)
        Me.pnEstremi.Controls.Add(Me.lbEstremi)
        Me.pnEstremi.Controls.Add(Me.ckChiusa)
        Me.pnEstremi.Controls.Add(Me.cbEstremi)
        Me.pnEstremi.Controls.Add(Me.cmdCancAspetto)
        Me.pnEstremi.Controls.Add(Me.edAspetto)
        Me.pnEstremi.Controls.Add(Me.lbAspetto)
        Me.pnEstremi.Controls.Add(Me.grEstremi)
        Me.pnEstremi.Controls.Add(Me.cmdDxEst)
        Me.pnEstremi.Controls.Add(Me.cmdSxEst)
        Me.pnEstremi.Controls.Add(Me.lbPrelievo)
        Me.pnEstremi.Controls.Add(Me.cmdSuEst)
        Me.pnEstremi.Controls.Add(Me.cmdGiuest)
        Me.pnEstremi.Controls.Add(Me.cmdIndEst)
        Me.pnEstremi.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnEstremi.Enabled = False
        Me.pnEstremi.Location = New System.Drawing.Point(976, 275)
        Me.pnEstremi.Name = "pnEstremi"
        Me.pnEstremi.NTSActiveTrasparency = True
        Me.pnEstremi.Size = New System.Drawing.Size(240, 270)
        Me.pnEstremi.TabIndex = 30
        Me.pnEstremi.Text = "Informazioni"
        Me.pnEstremi.Visible = False
        '
        'lbChiusa
        '
        Me.lbChiusa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbChiusa.AutoSize = True
        Me.lbChiusa.BackColor = System.Drawing.Color.Transparent
        Me.lbChiusa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbChiusa.Location = New System.Drawing.Point(189, 20)
        Me.lbChiusa.Name = "lbChiusa"
        Me.lbChiusa.NTSDbField = ""
        Me.lbChiusa.Size = New System.Drawing.Size(49, 13)
        Me.lbChiusa.TabIndex = 37
        Me.lbChiusa.Text = "al compl."
        Me.lbChiusa.Tooltip = ""
        Me.lbChiusa.UseMnemonic = False
        '
        'edColli
        '
        Me.edColli.Cursor = System.Windows.Forms.Cursors.Default
        Me.edColli.Location = New System.Drawing.Point(25, 86)
        Me.edColli.Name = "edColli"
        Me.edColli.NTSDbField = ""
        Me.edColli.NTSFormat = "0"
        Me.edColli.NTSForzaVisZoom = False
        Me.edColli.NTSOldValue = ""
        Me.edColli.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edColli.Properties.Appearance.Options.UseFont = True
        Me.edColli.Properties.Appearance.Options.UseTextOptions = True
        Me.edColli.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edColli.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edColli.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edColli.Properties.AutoHeight = False
        Me.edColli.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edColli.Properties.MaxLength = 65536
        Me.edColli.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edColli.Size = New System.Drawing.Size(37, 26)
        Me.edColli.TabIndex = 37
        '
        'edLordo
        '
        Me.edLordo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edLordo.Cursor = System.Windows.Forms.Cursors.Default
        Me.edLordo.Location = New System.Drawing.Point(177, 86)
        Me.edLordo.Name = "edLordo"
        Me.edLordo.NTSDbField = ""
        Me.edLordo.NTSFormat = "0"
        Me.edLordo.NTSForzaVisZoom = False
        Me.edLordo.NTSOldValue = ""
        Me.edLordo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edLordo.Properties.Appearance.Options.UseFont = True
        Me.edLordo.Properties.Appearance.Options.UseTextOptions = True
        Me.edLordo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edLordo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edLordo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edLordo.Properties.AutoHeight = False
        Me.edLordo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edLordo.Properties.MaxLength = 65536
        Me.edLordo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edLordo.Size = New System.Drawing.Size(60, 26)
        Me.edLordo.TabIndex = 37
        '
        'edNetto
        '
        Me.edNetto.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.edNetto.Cursor = System.Windows.Forms.Cursors.Default
        Me.edNetto.Location = New System.Drawing.Point(90, 86)
        Me.edNetto.Name = "edNetto"
        Me.edNetto.NTSDbField = ""
        Me.edNetto.NTSFormat = "0"
        Me.edNetto.NTSForzaVisZoom = False
        Me.edNetto.NTSOldValue = ""
        Me.edNetto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edNetto.Properties.Appearance.Options.UseFont = True
        Me.edNetto.Properties.Appearance.Options.UseTextOptions = True
        Me.edNetto.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edNetto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edNetto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edNetto.Properties.AutoHeight = False
        Me.edNetto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edNetto.Properties.MaxLength = 65536
        Me.edNetto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edNetto.Size = New System.Drawing.Size(60, 26)
        Me.edNetto.TabIndex = 37
        '
        'lbLordo
        '
        Me.lbLordo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbLordo.AutoSize = True
        Me.lbLordo.BackColor = System.Drawing.Color.Transparent
        Me.lbLordo.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lbLordo.Location = New System.Drawing.Point(149, 86)
        Me.lbLordo.Name = "lbLordo"
        Me.lbLordo.NTSDbField = ""
        Me.lbLordo.Size = New System.Drawing.Size(31, 26)
        Me.lbLordo.TabIndex = 37
        Me.lbLordo.Text = "Peso" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "lordo"
        Me.lbLordo.Tooltip = ""
        Me.lbLordo.UseMnemonic = False
        '
        'lbColli
        '
        Me.lbColli.AutoSize = True
        Me.lbColli.BackColor = System.Drawing.Color.Transparent
        Me.lbColli.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lbColli.Location = New System.Drawing.Point(1, 86)
        Me.lbColli.Name = "lbColli"
        Me.lbColli.NTSDbField = ""
        Me.lbColli.Size = New System.Drawing.Size(27, 26)
        Me.lbColli.TabIndex = 37
        Me.lbColli.Text = "Tot." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "colli"
        Me.lbColli.Tooltip = ""
        Me.lbColli.UseMnemonic = False
        '
        'lbNetto
        '
        Me.lbNetto.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbNetto.AutoSize = True
        Me.lbNetto.BackColor = System.Drawing.Color.Transparent
        Me.lbNetto.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lbNetto.Location = New System.Drawing.Point(61, 86)
        Me.lbNetto.Name = "lbNetto"
        Me.lbNetto.NTSDbField = ""
        Me.lbNetto.Size = New System.Drawing.Size(33, 26)
        Me.lbNetto.TabIndex = 37
        Me.lbNetto.Text = "Peso" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "netto"
        Me.lbNetto.Tooltip = ""
        Me.lbNetto.UseMnemonic = False
        '
        'cmdGrigliaEstremi
        '
        Me.cmdGrigliaEstremi.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdGrigliaEstremi.Appearance.Options.UseTextOptions = True
        Me.cmdGrigliaEstremi.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdGrigliaEstremi.ImageText = ""
        Me.cmdGrigliaEstremi.Location = New System.Drawing.Point(85, 176)
        Me.cmdGrigliaEstremi.Name = "cmdGrigliaEstremi"
        Me.cmdGrigliaEstremi.NTSContextMenu = Nothing
        Me.cmdGrigliaEstremi.Size = New System.Drawing.Size(70, 40)
        Me.cmdGrigliaEstremi.TabIndex = 7
        Me.cmdGrigliaEstremi.Text = "Mostra articoli"
        '
        'lbEstremi
        '
        Me.lbEstremi.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbEstremi.AutoSize = True
        Me.lbEstremi.BackColor = System.Drawing.Color.Transparent
        Me.lbEstremi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbEstremi.Location = New System.Drawing.Point(3, 31)
        Me.lbEstremi.Name = "lbEstremi"
        Me.lbEstremi.NTSDbField = ""
        Me.lbEstremi.Size = New System.Drawing.Size(50, 13)
        Me.lbEstremi.TabIndex = 37
        Me.lbEstremi.Text = "lbEstremi"
        Me.lbEstremi.Tooltip = ""
        Me.lbEstremi.UseMnemonic = False
        '
        'ckChiusa
        '
        Me.ckChiusa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ckChiusa.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckChiusa.Location = New System.Drawing.Point(178, 3)
        Me.ckChiusa.Name = "ckChiusa"
        Me.ckChiusa.NTSCheckValue = "S"
        Me.ckChiusa.NTSUnCheckValue = "N"
        Me.ckChiusa.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckChiusa.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckChiusa.Properties.Appearance.Options.UseBackColor = True
        Me.ckChiusa.Properties.Appearance.Options.UseFont = True
        Me.ckChiusa.Properties.AutoHeight = False
        Me.ckChiusa.Properties.Caption = "Aggior."
        Me.ckChiusa.Size = New System.Drawing.Size(60, 19)
        Me.ckChiusa.TabIndex = 37
        '
        'cbEstremi
        '
        Me.cbEstremi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbEstremi.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbEstremi.DataSource = Nothing
        Me.cbEstremi.DisplayMember = ""
        Me.cbEstremi.Location = New System.Drawing.Point(51, 3)
        Me.cbEstremi.Name = "cbEstremi"
        Me.cbEstremi.NTSDbField = ""
        Me.cbEstremi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEstremi.Properties.Appearance.Options.UseFont = True
        Me.cbEstremi.Properties.AutoHeight = False
        Me.cbEstremi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbEstremi.Properties.DropDownRows = 30
        Me.cbEstremi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbEstremi.SelectedValue = ""
        Me.cbEstremi.Size = New System.Drawing.Size(127, 26)
        Me.cbEstremi.TabIndex = 38
        Me.cbEstremi.ValueMember = ""
        Me.cmdCancAspetto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancAspetto.Image = CType(resources.GetObject("cmdCancAspetto.Image"), System.Drawing.Image)
        Me.cmdCancAspetto.ImageText = ""
        Me.cmdCancAspetto.Location = New System.Drawing.Point(211, 114)
        Me.cmdCancAspetto.Name = "cmdCancAspetto"
        Me.cmdCancAspetto.NTSContextMenu = Nothing
        Me.cmdCancAspetto.Size = New System.Drawing.Size(26, 26)
        Me.cmdCancAspetto.TabIndex = 30
        Me.edAspetto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edAspetto.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAspetto.Location = New System.Drawing.Point(49, 114)
        Me.edAspetto.Name = "edAspetto"
        Me.edAspetto.NTSDbField = ""
        Me.edAspetto.NTSForzaVisZoom = False
        Me.edAspetto.NTSOldValue = ""
        Me.edAspetto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edAspetto.Properties.Appearance.Options.UseFont = True
        Me.edAspetto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAspetto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAspetto.Properties.AutoHeight = False
        Me.edAspetto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAspetto.Properties.MaxLength = 65536
        Me.edAspetto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAspetto.Size = New System.Drawing.Size(160, 26)
        Me.edAspetto.TabIndex = 37
        '
        'lbAspetto
        '
        Me.lbAspetto.AutoSize = True
        Me.lbAspetto.BackColor = System.Drawing.Color.Transparent
        Me.lbAspetto.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lbAspetto.Location = New System.Drawing.Point(1, 114)
        Me.lbAspetto.Name = "lbAspetto"
        Me.lbAspetto.NTSDbField = ""
        Me.lbAspetto.Size = New System.Drawing.Size(50, 26)
        Me.lbAspetto.TabIndex = 40
        Me.lbAspetto.Text = "Aspetto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "esteriore"
        Me.lbAspetto.Tooltip = ""
        Me.lbAspetto.UseMnemonic = False
        '
        'grEstremi
        '
        Me.grEstremi.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grEstremi.EmbeddedNavigator.Name = ""
        Me.grEstremi.Location = New System.Drawing.Point(3, 142)
        Me.grEstremi.MainView = Me.grvEstremi
        Me.grEstremi.Name = "grEstremi"
        Me.grEstremi.Size = New System.Drawing.Size(234, 84)
        Me.grEstremi.TabIndex = 31
        Me.grEstremi.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvEstremi})
        Me.grEstremi.Visible = False
        '
        'grvEstremi
        '
        Me.grvEstremi.ActiveFilterEnabled = False
        Me.grvEstremi.Appearance.FocusedCell.BackColor = System.Drawing.Color.FloralWhite
        Me.grvEstremi.Appearance.FocusedCell.Options.UseBackColor = True
        Me.grvEstremi.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.xx_codart, Me.xx_fase, Me.xx_commeca, Me.xx_lotto, Me.xx_matric, Me.xx_tctaglia, Me.xx_ump, Me.xx_qta, Me.xx_quantriscr, Me.xx_unmis, Me.xx_colli, Me.xx_colliriscr, Me.xx_ubic, Me.xx_colore})
        Me.grvEstremi.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
        Me.grvEstremi.Enabled = False
        Me.grvEstremi.GridControl = Me.grEstremi
        Me.grvEstremi.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvEstremi.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Never
        Me.grvEstremi.MinRowHeight = 14
        Me.grvEstremi.Name = "grvEstremi"
        Me.grvEstremi.NTSAllowDelete = True
        Me.grvEstremi.NTSAllowInsert = True
        Me.grvEstremi.NTSAllowUpdate = True
        Me.grvEstremi.NTSMenuContext = Nothing
        Me.grvEstremi.OptionsBehavior.Editable = False
        Me.grvEstremi.OptionsCustomization.AllowRowSizing = True
        Me.grvEstremi.OptionsFilter.AllowFilterEditor = False
        Me.grvEstremi.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvEstremi.OptionsNavigation.UseTabKey = False
        Me.grvEstremi.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvEstremi.OptionsView.ColumnAutoWidth = False
        Me.grvEstremi.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvEstremi.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvEstremi.OptionsView.ShowGroupPanel = False
        Me.grvEstremi.OptionsView.ShowIndicator = False
        Me.grvEstremi.RowHeight = 14
        '
        'xx_codart
        '
        Me.xx_codart.AppearanceCell.Options.UseBackColor = True
        Me.xx_codart.AppearanceCell.Options.UseTextOptions = True
        Me.xx_codart.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_codart.Caption = "Art."
        Me.xx_codart.Enabled = True
        Me.xx_codart.FieldName = "xx_codart"
        Me.xx_codart.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_codart.Name = "xx_codart"
        Me.xx_codart.NTSRepositoryComboBox = Nothing
        Me.xx_codart.NTSRepositoryItemCheck = Nothing
        Me.xx_codart.NTSRepositoryItemMemo = Nothing
        Me.xx_codart.NTSRepositoryItemText = Nothing
        Me.xx_codart.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_codart.OptionsFilter.AllowFilter = False
        Me.xx_codart.Visible = True
        Me.xx_codart.VisibleIndex = 0
        Me.xx_codart.Width = 54
        '
        'xx_fase
        '
        Me.xx_fase.AppearanceCell.Options.UseBackColor = True
        Me.xx_fase.AppearanceCell.Options.UseTextOptions = True
        Me.xx_fase.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_fase.Caption = "Fase"
        Me.xx_fase.Enabled = True
        Me.xx_fase.FieldName = "xx_fase"
        Me.xx_fase.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_fase.Name = "xx_fase"
        Me.xx_fase.NTSRepositoryComboBox = Nothing
        Me.xx_fase.NTSRepositoryItemCheck = Nothing
        Me.xx_fase.NTSRepositoryItemMemo = Nothing
        Me.xx_fase.NTSRepositoryItemText = Nothing
        Me.xx_fase.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_fase.OptionsFilter.AllowFilter = False
        Me.xx_fase.Visible = True
        Me.xx_fase.VisibleIndex = 1
        Me.xx_fase.Width = 47
        '
        'xx_commeca
        '
        Me.xx_commeca.AppearanceCell.Options.UseBackColor = True
        Me.xx_commeca.AppearanceCell.Options.UseTextOptions = True
        Me.xx_commeca.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_commeca.Caption = "Comm."
        Me.xx_commeca.Enabled = True
        Me.xx_commeca.FieldName = "xx_commeca"
        Me.xx_commeca.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_commeca.Name = "xx_commeca"
        Me.xx_commeca.NTSRepositoryComboBox = Nothing
        Me.xx_commeca.NTSRepositoryItemCheck = Nothing
        Me.xx_commeca.NTSRepositoryItemMemo = Nothing
        Me.xx_commeca.NTSRepositoryItemText = Nothing
        Me.xx_commeca.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_commeca.OptionsFilter.AllowFilter = False
        Me.xx_commeca.Visible = True
        Me.xx_commeca.VisibleIndex = 2
        Me.xx_commeca.Width = 34
        '
        'xx_lotto
        '
        Me.xx_lotto.AppearanceCell.Options.UseBackColor = True
        Me.xx_lotto.AppearanceCell.Options.UseTextOptions = True
        Me.xx_lotto.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_lotto.Caption = "Lotto"
        Me.xx_lotto.Enabled = True
        Me.xx_lotto.FieldName = "xx_lotto"
        Me.xx_lotto.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_lotto.Name = "xx_lotto"
        Me.xx_lotto.NTSRepositoryComboBox = Nothing
        Me.xx_lotto.NTSRepositoryItemCheck = Nothing
        Me.xx_lotto.NTSRepositoryItemMemo = Nothing
        Me.xx_lotto.NTSRepositoryItemText = Nothing
        Me.xx_lotto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_lotto.OptionsFilter.AllowFilter = False
        Me.xx_lotto.Visible = True
        Me.xx_lotto.VisibleIndex = 3
        Me.xx_lotto.Width = 60
        '
        'xx_matric
        '
        Me.xx_matric.AppearanceCell.Options.UseBackColor = True
        Me.xx_matric.AppearanceCell.Options.UseTextOptions = True
        Me.xx_matric.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_matric.Caption = "Matric"
        Me.xx_matric.Enabled = True
        Me.xx_matric.FieldName = "xx_matric"
        Me.xx_matric.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_matric.Name = "xx_matric"
        Me.xx_matric.NTSRepositoryComboBox = Nothing
        Me.xx_matric.NTSRepositoryItemCheck = Nothing
        Me.xx_matric.NTSRepositoryItemMemo = Nothing
        Me.xx_matric.NTSRepositoryItemText = Nothing
        Me.xx_matric.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_matric.OptionsFilter.AllowFilter = False
        Me.xx_matric.Visible = True
        Me.xx_matric.VisibleIndex = 4
        Me.xx_matric.Width = 60
        '
        'xx_tctaglia
        '
        Me.xx_tctaglia.AppearanceCell.Options.UseBackColor = True
        Me.xx_tctaglia.AppearanceCell.Options.UseTextOptions = True
        Me.xx_tctaglia.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_tctaglia.Caption = "Taglia"
        Me.xx_tctaglia.Enabled = True
        Me.xx_tctaglia.FieldName = "xx_tctaglia"
        Me.xx_tctaglia.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_tctaglia.Name = "xx_tctaglia"
        Me.xx_tctaglia.NTSRepositoryComboBox = Nothing
        Me.xx_tctaglia.NTSRepositoryItemCheck = Nothing
        Me.xx_tctaglia.NTSRepositoryItemMemo = Nothing
        Me.xx_tctaglia.NTSRepositoryItemText = Nothing
        Me.xx_tctaglia.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_tctaglia.OptionsFilter.AllowFilter = False
        Me.xx_tctaglia.Visible = True
        Me.xx_tctaglia.VisibleIndex = 5
        Me.xx_tctaglia.Width = 60
        '
        'xx_ump
        '
        Me.xx_ump.AppearanceCell.Options.UseBackColor = True
        Me.xx_ump.AppearanceCell.Options.UseTextOptions = True
        Me.xx_ump.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_ump.Caption = "UMP"
        Me.xx_ump.Enabled = True
        Me.xx_ump.FieldName = "xx_ump"
        Me.xx_ump.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_ump.Name = "xx_ump"
        Me.xx_ump.NTSRepositoryComboBox = Nothing
        Me.xx_ump.NTSRepositoryItemCheck = Nothing
        Me.xx_ump.NTSRepositoryItemMemo = Nothing
        Me.xx_ump.NTSRepositoryItemText = Nothing
        Me.xx_ump.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_ump.OptionsFilter.AllowFilter = False
        Me.xx_ump.Visible = True
        Me.xx_ump.VisibleIndex = 6
        Me.xx_ump.Width = 60
        '
        'xx_qta
        '
        Me.xx_qta.AppearanceCell.Options.UseBackColor = True
        Me.xx_qta.AppearanceCell.Options.UseTextOptions = True
        Me.xx_qta.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_qta.Caption = "Qta"
        Me.xx_qta.Enabled = True
        Me.xx_qta.FieldName = "xx_qta"
        Me.xx_qta.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_qta.Name = "xx_qta"
        Me.xx_qta.NTSRepositoryComboBox = Nothing
        Me.xx_qta.NTSRepositoryItemCheck = Nothing
        Me.xx_qta.NTSRepositoryItemMemo = Nothing
        Me.xx_qta.NTSRepositoryItemText = Nothing
        Me.xx_qta.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_qta.OptionsFilter.AllowFilter = False
        Me.xx_qta.Visible = True
        Me.xx_qta.VisibleIndex = 7
        Me.xx_qta.Width = 60
        '
        'xx_quantriscr
        '
        Me.xx_quantriscr.AppearanceCell.Options.UseBackColor = True
        Me.xx_quantriscr.AppearanceCell.Options.UseTextOptions = True
        Me.xx_quantriscr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_quantriscr.Caption = "Qta risc"
        Me.xx_quantriscr.Enabled = True
        Me.xx_quantriscr.FieldName = "xx_quantriscr"
        Me.xx_quantriscr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_quantriscr.Name = "xx_quantriscr"
        Me.xx_quantriscr.NTSRepositoryComboBox = Nothing
        Me.xx_quantriscr.NTSRepositoryItemCheck = Nothing
        Me.xx_quantriscr.NTSRepositoryItemMemo = Nothing
        Me.xx_quantriscr.NTSRepositoryItemText = Nothing
        Me.xx_quantriscr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_quantriscr.OptionsFilter.AllowFilter = False
        Me.xx_quantriscr.Visible = True
        Me.xx_quantriscr.VisibleIndex = 8
        Me.xx_quantriscr.Width = 60
        '
        'xx_unmis
        '
        Me.xx_unmis.AppearanceCell.Options.UseBackColor = True
        Me.xx_unmis.AppearanceCell.Options.UseTextOptions = True
        Me.xx_unmis.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_unmis.Caption = "U.M."
        Me.xx_unmis.Enabled = True
        Me.xx_unmis.FieldName = "xx_unmis"
        Me.xx_unmis.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_unmis.Name = "xx_unmis"
        Me.xx_unmis.NTSRepositoryComboBox = Nothing
        Me.xx_unmis.NTSRepositoryItemCheck = Nothing
        Me.xx_unmis.NTSRepositoryItemMemo = Nothing
        Me.xx_unmis.NTSRepositoryItemText = Nothing
        Me.xx_unmis.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_unmis.OptionsFilter.AllowFilter = False
        Me.xx_unmis.Visible = True
        Me.xx_unmis.VisibleIndex = 9
        Me.xx_unmis.Width = 60
        '
        'xx_colli
        '
        Me.xx_colli.AppearanceCell.Options.UseBackColor = True
        Me.xx_colli.AppearanceCell.Options.UseTextOptions = True
        Me.xx_colli.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_colli.Caption = "Colli"
        Me.xx_colli.Enabled = True
        Me.xx_colli.FieldName = "xx_colli"
        Me.xx_colli.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_colli.Name = "xx_colli"
        Me.xx_colli.NTSRepositoryComboBox = Nothing
        Me.xx_colli.NTSRepositoryItemCheck = Nothing
        Me.xx_colli.NTSRepositoryItemMemo = Nothing
        Me.xx_colli.NTSRepositoryItemText = Nothing
        Me.xx_colli.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_colli.OptionsFilter.AllowFilter = False
        Me.xx_colli.Visible = True
        Me.xx_colli.VisibleIndex = 10
        Me.xx_colli.Width = 60
        '
        'xx_colliriscr
        '
        Me.xx_colliriscr.AppearanceCell.Options.UseBackColor = True
        Me.xx_colliriscr.AppearanceCell.Options.UseTextOptions = True
        Me.xx_colliriscr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_colliriscr.Caption = "Colli risc"
        Me.xx_colliriscr.Enabled = True
        Me.xx_colliriscr.FieldName = "xx_colliriscr"
        Me.xx_colliriscr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_colliriscr.Name = "xx_colliriscr"
        Me.xx_colliriscr.NTSRepositoryComboBox = Nothing
        Me.xx_colliriscr.NTSRepositoryItemCheck = Nothing
        Me.xx_colliriscr.NTSRepositoryItemMemo = Nothing
        Me.xx_colliriscr.NTSRepositoryItemText = Nothing
        Me.xx_colliriscr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_colliriscr.OptionsFilter.AllowFilter = False
        Me.xx_colliriscr.Visible = True
        Me.xx_colliriscr.VisibleIndex = 11
        Me.xx_colliriscr.Width = 60
        '
        'xx_ubic
        '
        Me.xx_ubic.AppearanceCell.Options.UseBackColor = True
        Me.xx_ubic.AppearanceCell.Options.UseTextOptions = True
        Me.xx_ubic.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_ubic.Caption = "Ubic"
        Me.xx_ubic.Enabled = True
        Me.xx_ubic.FieldName = "xx_ubic"
        Me.xx_ubic.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_ubic.Name = "xx_ubic"
        Me.xx_ubic.NTSRepositoryComboBox = Nothing
        Me.xx_ubic.NTSRepositoryItemCheck = Nothing
        Me.xx_ubic.NTSRepositoryItemMemo = Nothing
        Me.xx_ubic.NTSRepositoryItemText = Nothing
        Me.xx_ubic.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_ubic.OptionsFilter.AllowFilter = False
        Me.xx_ubic.Visible = True
        Me.xx_ubic.VisibleIndex = 12
        Me.xx_ubic.Width = 60
        '
        'xx_colore
        '
        Me.xx_colore.AppearanceCell.Options.UseBackColor = True
        Me.xx_colore.AppearanceCell.Options.UseTextOptions = True
        Me.xx_colore.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_colore.Caption = "Colore"
        Me.xx_colore.Enabled = False
        Me.xx_colore.FieldName = "xx_colore"
        Me.xx_colore.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_colore.Name = "xx_colore"
        Me.xx_colore.NTSRepositoryComboBox = Nothing
        Me.xx_colore.NTSRepositoryItemCheck = Nothing
        Me.xx_colore.NTSRepositoryItemMemo = Nothing
        Me.xx_colore.NTSRepositoryItemText = Nothing
        Me.xx_colore.OptionsColumn.AllowEdit = False
        Me.xx_colore.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_colore.OptionsColumn.ReadOnly = True

    End Sub

End Class
