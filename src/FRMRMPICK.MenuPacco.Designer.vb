Partial Class FRMRMPICK
    Inherits SytaVan.FRM__CHIL

    Private Sub InitializeComponentMenuPacco()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMRMPICK))
        '
        'mp_quantriscr
        '
        Me.mp_quantriscr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_quantriscr.OptionsFilter.AllowFilter = False
        Me.mp_quantriscr.Visible = True
        Me.mp_quantriscr.VisibleIndex = 7
        Me.mp_quantriscr.Width = 60
        '
        'mp_unmis
        '
        Me.mp_unmis.AppearanceCell.Options.UseBackColor = True
        Me.mp_unmis.AppearanceCell.Options.UseTextOptions = True
        Me.mp_unmis.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.mp_unmis.Caption = "U.M."
        Me.mp_unmis.Enabled = True
        Me.mp_unmis.FieldName = "mp_unmis"
        Me.mp_unmis.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_unmis.Name = "mp_unmis"
        Me.mp_unmis.NTSRepositoryComboBox = Nothing
        Me.mp_unmis.NTSRepositoryItemCheck = Nothing
        Me.mp_unmis.NTSRepositoryItemMemo = Nothing
        Me.mp_unmis.NTSRepositoryItemText = Nothing
        Me.mp_unmis.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_unmis.OptionsFilter.AllowFilter = False
        Me.mp_unmis.Visible = True
        Me.mp_unmis.VisibleIndex = 8
        Me.mp_unmis.Width = 60
        '
        'mp_colli
        '
        Me.mp_colli.AppearanceCell.Options.UseBackColor = True
        Me.mp_colli.AppearanceCell.Options.UseTextOptions = True
        Me.mp_colli.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.mp_colli.Caption = "Colli"
        Me.mp_colli.Enabled = True
        Me.mp_colli.FieldName = "mp_colli"
        Me.mp_colli.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_colli.Name = "mp_colli"
        Me.mp_colli.NTSRepositoryComboBox = Nothing
        Me.mp_colli.NTSRepositoryItemCheck = Nothing
        Me.mp_colli.NTSRepositoryItemMemo = Nothing
        Me.mp_colli.NTSRepositoryItemText = Nothing
        Me.mp_colli.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_colli.OptionsFilter.AllowFilter = False
        Me.mp_colli.Visible = True
        Me.mp_colli.VisibleIndex = 9
        Me.mp_colli.Width = 60
        '
        'mp_colliriscr
        '
        Me.mp_colliriscr.AppearanceCell.Options.UseBackColor = True
        Me.mp_colliriscr.AppearanceCell.Options.UseTextOptions = True
        Me.mp_colliriscr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.mp_colliriscr.Caption = "Colli risc"
        Me.mp_colliriscr.Enabled = True
        Me.mp_colliriscr.FieldName = "mp_colliriscr"
        Me.mp_colliriscr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_colliriscr.Name = "mp_colliriscr"
        Me.mp_colliriscr.NTSRepositoryComboBox = Nothing
        Me.mp_colliriscr.NTSRepositoryItemCheck = Nothing
        Me.mp_colliriscr.NTSRepositoryItemMemo = Nothing
        Me.mp_colliriscr.NTSRepositoryItemText = Nothing
        Me.mp_colliriscr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_colliriscr.OptionsFilter.AllowFilter = False
        Me.mp_colliriscr.Visible = True
        Me.mp_colliriscr.VisibleIndex = 10
        Me.mp_colliriscr.Width = 60
        '
        'mp_ubicaz
        '
        Me.mp_ubicaz.AppearanceCell.Options.UseBackColor = True
        Me.mp_ubicaz.AppearanceCell.Options.UseTextOptions = True
        Me.mp_ubicaz.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.mp_ubicaz.Caption = "Ubic"
        Me.mp_ubicaz.Enabled = True
        Me.mp_ubicaz.FieldName = "mp_ubicaz"
        Me.mp_ubicaz.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_ubicaz.Name = "mp_ubicaz"
        Me.mp_ubicaz.NTSRepositoryComboBox = Nothing
        Me.mp_ubicaz.NTSRepositoryItemCheck = Nothing
        Me.mp_ubicaz.NTSRepositoryItemMemo = Nothing
        Me.mp_ubicaz.NTSRepositoryItemText = Nothing
        Me.mp_ubicaz.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_ubicaz.OptionsFilter.AllowFilter = False
        Me.mp_ubicaz.Visible = True
        Me.mp_ubicaz.VisibleIndex = 11
        Me.mp_ubicaz.Width = 60
        '
        'xx_ubica
        '
        Me.xx_ubica.AppearanceCell.Options.UseBackColor = True
        Me.xx_ubica.AppearanceCell.Options.UseTextOptions = True
        Me.xx_ubica.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_ubica.Caption = "Ubic. Proposta"
        Me.xx_ubica.Enabled = True
        Me.xx_ubica.FieldName = "xx_ubica"
        Me.xx_ubica.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_ubica.Name = "xx_ubica"
        Me.xx_ubica.NTSRepositoryComboBox = Nothing
        Me.xx_ubica.NTSRepositoryItemCheck = Nothing
        Me.xx_ubica.NTSRepositoryItemMemo = Nothing
        Me.xx_ubica.NTSRepositoryItemText = Nothing
        Me.xx_ubica.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_ubica.OptionsFilter.AllowFilter = False
        Me.xx_ubica.Visible = True
        Me.xx_ubica.VisibleIndex = 12
        Me.xx_ubica.Width = 60
        '
        'xx_ubicm
        '
        Me.xx_ubicm.AppearanceCell.Options.UseBackColor = True
        Me.xx_ubicm.AppearanceCell.Options.UseTextOptions = True
        Me.xx_ubicm.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_ubicm.Caption = "Ubic. N.P. "
        Me.xx_ubicm.Enabled = True
        Me.xx_ubicm.FieldName = "xx_ubicm"
        Me.xx_ubicm.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_ubicm.Name = "xx_ubicm"
        Me.xx_ubicm.NTSRepositoryComboBox = Nothing
        Me.xx_ubicm.NTSRepositoryItemCheck = Nothing
        Me.xx_ubicm.NTSRepositoryItemMemo = Nothing
        Me.xx_ubicm.NTSRepositoryItemText = Nothing
        Me.xx_ubicm.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_ubicm.OptionsFilter.AllowFilter = False
        Me.xx_ubicm.Visible = True
        Me.xx_ubicm.VisibleIndex = 13
        Me.xx_ubicm.Width = 60
        '
        'xx_status
        '
        Me.xx_status.AppearanceCell.Options.UseBackColor = True
        Me.xx_status.AppearanceCell.Options.UseTextOptions = True
        Me.xx_status.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_status.Caption = "Colore"
        Me.xx_status.Enabled = False
        Me.xx_status.FieldName = "xx_status"
        Me.xx_status.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_status.Name = "xx_status"
        Me.xx_status.NTSRepositoryComboBox = Nothing
        Me.xx_status.NTSRepositoryItemCheck = Nothing
        Me.xx_status.NTSRepositoryItemMemo = Nothing
        Me.xx_status.NTSRepositoryItemText = Nothing
        Me.xx_status.OptionsColumn.AllowEdit = False
        Me.xx_status.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_status.OptionsColumn.ReadOnly = True
        Me.xx_status.OptionsFilter.AllowFilter = False
        Me.xx_status.Width = 60
        '
        'xx_codnomc
        '
        Me.xx_codnomc.AppearanceCell.Options.UseBackColor = True
        Me.xx_codnomc.AppearanceCell.Options.UseTextOptions = True
        Me.xx_codnomc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_codnomc.Caption = "Cod. nom. combinata"
        Me.xx_codnomc.Enabled = False
        Me.xx_codnomc.FieldName = "xx_codnomc"
        Me.xx_codnomc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_codnomc.Name = "xx_codnomc"
        Me.xx_codnomc.NTSRepositoryComboBox = Nothing
        Me.xx_codnomc.NTSRepositoryItemCheck = Nothing
        Me.xx_codnomc.NTSRepositoryItemMemo = Nothing
        Me.xx_codnomc.NTSRepositoryItemText = Nothing
        Me.xx_codnomc.OptionsColumn.AllowEdit = False
        Me.xx_codnomc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_codnomc.OptionsColumn.ReadOnly = True
        Me.xx_codnomc.OptionsFilter.AllowFilter = False
        '
        'xx_proposta
        '
        Me.xx_proposta.AppearanceCell.Options.UseBackColor = True
        Me.xx_proposta.AppearanceCell.Options.UseTextOptions = True
        Me.xx_proposta.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_proposta.Caption = "Percorso"
        Me.xx_proposta.Enabled = True
        Me.xx_proposta.FieldName = "xx_proposta"
        Me.xx_proposta.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_proposta.Name = "xx_proposta"
        Me.xx_proposta.NTSRepositoryComboBox = Nothing
        Me.xx_proposta.NTSRepositoryItemCheck = Nothing
        Me.xx_proposta.NTSRepositoryItemMemo = Nothing
        Me.xx_proposta.NTSRepositoryItemText = Nothing
        Me.xx_proposta.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_proposta.OptionsFilter.AllowFilter = False
        Me.xx_proposta.Visible = True
        Me.xx_proposta.VisibleIndex = 15
        '
        'lbFiltro
        '
        Me.lbFiltro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),  _
            System.Windows.Forms.AnchorStyles)
        Me.lbFiltro.AutoSize = True
        Me.lbFiltro.BackColor = System.Drawing.Color.Transparent
        Me.lbFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFiltro.Location = New System.Drawing.Point(3, 210)
        Me.lbFiltro.Name = "lbFiltro"
        Me.lbFiltro.NTSDbField = ""
        Me.lbFiltro.Size = New System.Drawing.Size(31, 13)
        Me.lbFiltro.TabIndex = 31
        Me.lbFiltro.Text = "Filtro"
        Me.lbFiltro.Tooltip = ""
        Me.lbFiltro.UseMnemonic = False
        '
        'pnArtico
        '
        Me.pnArtico.AllowDrop = True
        Me.pnArtico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.pnArtico.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnArtico.Appearance.Options.UseBackColor = True
        Me.pnArtico.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnArtico.Controls.Add(Me.cmdInfoPacco)
        Me.pnArtico.Controls.Add(Me.edArtico)
        Me.pnArtico.Controls.Add(Me.cbPaccoInUso)
        Me.pnArtico.Controls.Add(Me.lbPacco)
        Me.pnArtico.Controls.Add(Me.lbArtico)
        Me.pnArtico.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnArtico.Location = New System.Drawing.Point(0, 0)
        Me.pnArtico.Name = "pnArtico"
        Me.pnArtico.NTSActiveTrasparency = True
        Me.pnArtico.Size = New System.Drawing.Size(240, 32)
        Me.pnArtico.TabIndex = 25
        Me.pnArtico.Text = "Articolo"
        '
        'cmdInfoPacco
        '
        Me.cmdInfoPacco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdInfoPacco.ImageText = ""
        Me.cmdInfoPacco.Location = New System.Drawing.Point(182, 1)
        Me.cmdInfoPacco.Name = "cmdInfoPacco"
        Me.cmdInfoPacco.NTSContextMenu = Nothing
        Me.cmdInfoPacco.Size = New System.Drawing.Size(57, 30)
        Me.cmdInfoPacco.TabIndex = 30
        Me.cmdInfoPacco.Text = "Pacchi ->"
        '
        'edArtico
        '
        Me.edArtico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.edArtico.Cursor = System.Windows.Forms.Cursors.Default
        Me.edArtico.Location = New System.Drawing.Point(3, 3)
        Me.edArtico.Name = "edArtico"
        Me.edArtico.NTSDbField = ""
        Me.edArtico.NTSForzaVisZoom = False
        Me.edArtico.NTSOldValue = ""
        Me.edArtico.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edArtico.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edArtico.Properties.Appearance.Options.UseBackColor = True
        Me.edArtico.Properties.Appearance.Options.UseFont = True
        Me.edArtico.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edArtico.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edArtico.Properties.AutoHeight = False
        Me.edArtico.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edArtico.Properties.MaxLength = 65536
        Me.edArtico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edArtico.Size = New System.Drawing.Size(102, 26)
        Me.edArtico.TabIndex = 0
        '
        'cbPaccoInUso
        '
        Me.cbPaccoInUso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.cbPaccoInUso.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbPaccoInUso.DataSource = Nothing
        Me.cbPaccoInUso.DisplayMember = ""
        Me.cbPaccoInUso.Location = New System.Drawing.Point(119, 3)
        Me.cbPaccoInUso.Name = "cbPaccoInUso"
        Me.cbPaccoInUso.NTSDbField = ""
        Me.cbPaccoInUso.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPaccoInUso.Properties.Appearance.Options.UseFont = True
        Me.cbPaccoInUso.Properties.AutoHeight = False
        Me.cbPaccoInUso.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbPaccoInUso.Properties.DropDownRows = 30
        Me.cbPaccoInUso.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cbPaccoInUso.SelectedValue = ""
        Me.cbPaccoInUso.Size = New System.Drawing.Size(62, 26)
        Me.cbPaccoInUso.TabIndex = 32
        Me.cbPaccoInUso.ValueMember = ""
        '
        'lbPacco
        '
        Me.lbPacco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.lbPacco.AutoSize = True
        Me.lbPacco.BackColor = System.Drawing.Color.Transparent
        Me.lbPacco.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPacco.Location = New System.Drawing.Point(104, 9)
        Me.lbPacco.Name = "lbPacco"
        Me.lbPacco.NTSDbField = ""
        Me.lbPacco.Size = New System.Drawing.Size(18, 16)
        Me.lbPacco.TabIndex = 31
        Me.lbPacco.Text = "in"
        Me.lbPacco.Tooltip = ""
        Me.lbPacco.UseMnemonic = False
        '
        'lbArtico
        '
        Me.lbArtico.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.lbArtico.BackColor = System.Drawing.Color.Transparent
        Me.lbArtico.Location = New System.Drawing.Point(0, 0)
        Me.lbArtico.Name = "lbArtico"
        Me.lbArtico.NTSDbField = ""
        Me.lbArtico.Size = New System.Drawing.Size(240, 32)
        Me.lbArtico.TabIndex = 37
        Me.lbArtico.Tooltip = ""
        Me.lbArtico.UseMnemonic = False
        '
        'pnMenu
        '
        Me.pnMenu.AllowDrop = True
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.pnMenu.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnMenu.Appearance.Options.UseBackColor = True
        Me.pnMenu.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnMenu.Controls.Add(Me.cmdMov)
        Me.pnMenu.Controls.Add(Me.cmdInfo)
        Me.pnMenu.Controls.Add(Me.cmdStrum)
        Me.pnMenu.Controls.Add(Me.cmdOpzioni)
        Me.pnMenu.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnMenu.Location = New System.Drawing.Point(0, 226)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.NTSActiveTrasparency = True
        Me.pnMenu.Size = New System.Drawing.Size(240, 44)
        Me.pnMenu.TabIndex = 24
        Me.pnMenu.Text = "Menu"
        '
        'cmdMov
        '
        Me.cmdMov.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdMov.Appearance.ForeColor = System.Drawing.Color.Black
        Me.cmdMov.Appearance.Options.UseForeColor = True
        Me.cmdMov.Appearance.Options.UseTextOptions = True
        Me.cmdMov.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdMov.ImageText = ""
        Me.cmdMov.Location = New System.Drawing.Point(3, 1)
        Me.cmdMov.Name = "cmdMov"
        Me.cmdMov.NTSContextMenu = Nothing
        Me.cmdMov.Size = New System.Drawing.Size(55, 40)
        Me.cmdMov.TabIndex = 13
        Me.cmdMov.Text = "Cursore griglia"
        '
        'cmdInfo
        '
        Me.cmdInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdInfo.ImageText = ""
        Me.cmdInfo.Location = New System.Drawing.Point(123, 1)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.NTSContextMenu = Nothing
        Me.cmdInfo.Size = New System.Drawing.Size(55, 40)
        Me.cmdInfo.TabIndex = 12
        Me.cmdInfo.Text = "Info."
        '
        'cmdStrum
        '
        Me.cmdStrum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdStrum.ImageText = ""
        Me.cmdStrum.Location = New System.Drawing.Point(62, 1)
        Me.cmdStrum.Name = "cmdStrum"
        Me.cmdStrum.NTSContextMenu = Nothing
        Me.cmdStrum.Size = New System.Drawing.Size(55, 40)
        Me.cmdStrum.TabIndex = 11
        Me.cmdStrum.Text = "Strum."
        '
        'cmdOpzioni
        '
        Me.cmdOpzioni.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdOpzioni.Image = CType(resources.GetObject("cmdOpzioni.Image"),System.Drawing.Image)
        Me.cmdOpzioni.ImageText = ""
        Me.cmdOpzioni.Location = New System.Drawing.Point(182, 1)
        Me.cmdOpzioni.Name = "cmdOpzioni"
        Me.cmdOpzioni.NTSContextMenu = Nothing
        Me.cmdOpzioni.Size = New System.Drawing.Size(55, 40)
        Me.cmdOpzioni.TabIndex = 10
        '
        'pnInfo
        '
        Me.pnInfo.AllowDrop = True
        Me.pnInfo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnInfo.Appearance.Options.UseBackColor = True
        Me.pnInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnInfo.Controls.Add(Me.cmdEtichetArtico)
        Me.pnInfo.Controls.Add(Me.cmdDetArtico)
        Me.pnInfo.Controls.Add(Me.cmdEstremi)
        Me.pnInfo.Controls.Add(Me.cmdIndinfo)
        Me.pnInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnInfo.Location = New System.Drawing.Point(243, 552)
        Me.pnInfo.Name = "pnInfo"
        Me.pnInfo.NTSActiveTrasparency = True
        Me.pnInfo.Size = New System.Drawing.Size(240, 44)
        Me.pnInfo.TabIndex = 27
        Me.pnInfo.Text = "Informazioni"
        Me.pnInfo.Visible = False
        '
        'cmdEtichetArtico
        '
        Me.cmdEtichetArtico.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdEtichetArtico.Appearance.Options.UseTextOptions = True
        Me.cmdEtichetArtico.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdEtichetArtico.ImageText = ""
        Me.cmdEtichetArtico.Location = New System.Drawing.Point(181, 1)
        Me.cmdEtichetArtico.Name = "cmdEtichetArtico"
        Me.cmdEtichetArtico.NTSContextMenu = Nothing
        Me.cmdEtichetArtico.Size = New System.Drawing.Size(56, 40)
        Me.cmdEtichetArtico.TabIndex = 16
        Me.cmdEtichetArtico.Text = "Stampa etichetta"
        '
        'cmdDetArtico
        '
        Me.cmdDetArtico.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdDetArtico.Appearance.Options.UseTextOptions = True
        Me.cmdDetArtico.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdDetArtico.ImageText = ""
        Me.cmdDetArtico.Location = New System.Drawing.Point(123, 1)
        Me.cmdDetArtico.Name = "cmdDetArtico"
        Me.cmdDetArtico.NTSContextMenu = Nothing
        Me.cmdDetArtico.Size = New System.Drawing.Size(56, 40)
        Me.cmdDetArtico.TabIndex = 15
        Me.cmdDetArtico.Text = "Dettaglio articolo"
        '
        'cmdEstremi
        '
        Me.cmdEstremi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdEstremi.Appearance.Options.UseTextOptions = True
        Me.cmdEstremi.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdEstremi.ImageText = ""
        Me.cmdEstremi.Location = New System.Drawing.Point(65, 1)
        Me.cmdEstremi.Name = "cmdEstremi"
        Me.cmdEstremi.NTSContextMenu = Nothing
        Me.cmdEstremi.Size = New System.Drawing.Size(56, 40)
        Me.cmdEstremi.TabIndex = 14
        Me.cmdEstremi.Text = "Estrem doc."
        '
        'cmdIndinfo
        '
        Me.cmdIndinfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdIndinfo.Appearance.Options.UseTextOptions = True
        Me.cmdIndinfo.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdIndinfo.Image = CType(resources.GetObject("cmdIndinfo.Image"),System.Drawing.Image)
        Me.cmdIndinfo.ImageText = ""
        Me.cmdIndinfo.Location = New System.Drawing.Point(3, 1)
        Me.cmdIndinfo.Name = "cmdIndinfo"
        Me.cmdIndinfo.NTSContextMenu = Nothing
        Me.cmdIndinfo.Size = New System.Drawing.Size(57, 40)
        Me.cmdIndinfo.TabIndex = 10
        '
        'cmdEsistenza
        '
        Me.cmdEsistenza.Appearance.Options.UseTextOptions = True
        Me.cmdEsistenza.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdEsistenza.ImageText = ""
        Me.cmdEsistenza.Location = New System.Drawing.Point(3, 3)
        Me.cmdEsistenza.Name = "cmdEsistenza"
        Me.cmdEsistenza.NTSContextMenu = Nothing
        Me.cmdEsistenza.Size = New System.Drawing.Size(70, 40)
        Me.cmdEsistenza.TabIndex = 12
        Me.cmdEsistenza.Text = "Esistenza articolo"
        '
        'cmdBarcode
        '
        Me.cmdBarcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdBarcode.Appearance.Options.UseTextOptions = True
        Me.cmdBarcode.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdBarcode.ImageText = ""
        Me.cmdBarcode.Location = New System.Drawing.Point(167, 3)
        Me.cmdBarcode.Name = "cmdBarcode"
        Me.cmdBarcode.NTSContextMenu = Nothing
        Me.cmdBarcode.Size = New System.Drawing.Size(70, 40)
        Me.cmdBarcode.TabIndex = 13
        Me.cmdBarcode.Text = "Visualizza barcode"
        '
        'cmdEsisubic
        '
        Me.cmdEsisubic.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdEsisubic.Appearance.Options.UseTextOptions = True
        Me.cmdEsisubic.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdEsisubic.ImageText = ""
        Me.cmdEsisubic.Location = New System.Drawing.Point(85, 3)
        Me.cmdEsisubic.Name = "cmdEsisubic"
        Me.cmdEsisubic.NTSContextMenu = Nothing
        Me.cmdEsisubic.Size = New System.Drawing.Size(70, 40)
        Me.cmdEsisubic.TabIndex = 11
        Me.cmdEsisubic.Text = "Esistenza ubicazione"
        '
        'pnStrum
        '
        Me.pnStrum.AllowDrop = True
        Me.pnStrum.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnStrum.Appearance.Options.UseBackColor = True
        Me.pnStrum.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnStrum.Controls.Add(Me.cmdIndstr)
        Me.pnStrum.Controls.Add(Me.cmdSpezza)
        Me.pnStrum.Controls.Add(Me.cmdModificaQta)
        Me.pnStrum.Controls.Add(Me.cmdVistrattato)
        Me.pnStrum.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnStrum.Location = New System.Drawing.Point(243, 599)
        Me.pnStrum.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.pnStrum.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnStrum.Name = "pnStrum"
        Me.pnStrum.NTSActiveTrasparency = True
        Me.pnStrum.Size = New System.Drawing.Size(240, 44)
        Me.pnStrum.TabIndex = 26
        Me.pnStrum.Text = "Strumenti"
        Me.pnStrum.Visible = False
        '
        'cmdIndstr
        '
        Me.cmdIndstr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdIndstr.Appearance.Options.UseTextOptions = True
        Me.cmdIndstr.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdIndstr.Image = CType(resources.GetObject("cmdIndstr.Image"),System.Drawing.Image)
        Me.cmdIndstr.ImageText = ""
        Me.cmdIndstr.Location = New System.Drawing.Point(3, 1)
        Me.cmdIndstr.Name = "cmdIndstr"
        Me.cmdIndstr.NTSContextMenu = Nothing
        Me.cmdIndstr.Size = New System.Drawing.Size(57, 40)
        Me.cmdIndstr.TabIndex = 10
        '
        'cmdSpezza
        '
        Me.cmdSpezza.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdSpezza.ImageText = ""
        Me.cmdSpezza.Location = New System.Drawing.Point(65, 1)
        Me.cmdSpezza.Name = "cmdSpezza"
        Me.cmdSpezza.NTSContextMenu = Nothing
        Me.cmdSpezza.Size = New System.Drawing.Size(56, 40)
        Me.cmdSpezza.TabIndex = 12
        Me.cmdSpezza.Text = "Spezza"
        '
        'cmdModificaQta
        '
        Me.cmdModificaQta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdModificaQta.Appearance.Options.UseTextOptions = True
        Me.cmdModificaQta.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdModificaQta.ImageText = ""
        Me.cmdModificaQta.Location = New System.Drawing.Point(181, 1)
        Me.cmdModificaQta.Name = "cmdModificaQta"
        Me.cmdModificaQta.NTSContextMenu = Nothing
        Me.cmdModificaQta.Size = New System.Drawing.Size(56, 40)
        Me.cmdModificaQta.TabIndex = 13
        Me.cmdModificaQta.Text = "Modifica dati"
        '
        'cmdVistrattato
        '
        Me.cmdVistrattato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdVistrattato.Appearance.Options.UseTextOptions = True
        Me.cmdVistrattato.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdVistrattato.ImageText = ""
        Me.cmdVistrattato.Location = New System.Drawing.Point(123, 1)
        Me.cmdVistrattato.Name = "cmdVistrattato"
        Me.cmdVistrattato.NTSContextMenu = Nothing
        Me.cmdVistrattato.Size = New System.Drawing.Size(56, 40)
        Me.cmdVistrattato.TabIndex = 11
        Me.cmdVistrattato.Text = "Filtro riga"
        '
        'pnMov
        '
        Me.pnMov.AllowDrop = True
        Me.pnMov.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnMov.Appearance.Options.UseBackColor = True
        Me.pnMov.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnMov.Controls.Add(Me.cmdIndmov)
        Me.pnMov.Controls.Add(Me.cmdDxPick)
        Me.pnMov.Controls.Add(Me.cmdSuPick)
        Me.pnMov.Controls.Add(Me.cmdGiuPick)
        Me.pnMov.Controls.Add(Me.cmdSxPick)
        Me.pnMov.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnMov.Location = New System.Drawing.Point(0, 552)
        Me.pnMov.Name = "pnMov"
        Me.pnMov.NTSActiveTrasparency = True
        Me.pnMov.Size = New System.Drawing.Size(240, 44)
        Me.pnMov.TabIndex = 25
        Me.pnMov.Text = "Movimento"
        Me.pnMov.Visible = False
        '
        'cmdIndmov
        '
        Me.cmdIndmov.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdIndmov.Appearance.Options.UseTextOptions = True
        Me.cmdIndmov.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdIndmov.Image = CType(resources.GetObject("cmdIndmov.Image"),System.Drawing.Image)
        Me.cmdIndmov.ImageText = ""
        Me.cmdIndmov.Location = New System.Drawing.Point(3, 1)
        Me.cmdIndmov.Name = "cmdIndmov"
        Me.cmdIndmov.NTSContextMenu = Nothing
        Me.cmdIndmov.Size = New System.Drawing.Size(58, 40)
        Me.cmdIndmov.TabIndex = 10
        '
        'cmdDxPick
        '
        Me.cmdDxPick.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdDxPick.Appearance.Options.UseTextOptions = True
        Me.cmdDxPick.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdDxPick.Image = CType(resources.GetObject("cmdDxPick.Image"),System.Drawing.Image)
        Me.cmdDxPick.ImageText = ""
        Me.cmdDxPick.Location = New System.Drawing.Point(197, 1)
        Me.cmdDxPick.Name = "cmdDxPick"
        Me.cmdDxPick.NTSContextMenu = Nothing
        Me.cmdDxPick.Size = New System.Drawing.Size(40, 40)
        Me.cmdDxPick.TabIndex = 14
        '
        'cmdSuPick
        '
        Me.cmdSuPick.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSuPick.Appearance.Options.UseTextOptions = True
        Me.cmdSuPick.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdSuPick.Image = CType(resources.GetObject("cmdSuPick.Image"),System.Drawing.Image)
        Me.cmdSuPick.ImageText = ""
        Me.cmdSuPick.Location = New System.Drawing.Point(67, 1)
        Me.cmdSuPick.Name = "cmdSuPick"
        Me.cmdSuPick.NTSContextMenu = Nothing
        Me.cmdSuPick.Size = New System.Drawing.Size(40, 40)
        Me.cmdSuPick.TabIndex = 12
        '
        'cmdGiuPick
        '
        Me.cmdGiuPick.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdGiuPick.Appearance.Options.UseTextOptions = True
        Me.cmdGiuPick.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdGiuPick.Image = CType(resources.GetObject("cmdGiuPick.Image"),System.Drawing.Image)
        Me.cmdGiuPick.ImageText = ""
        Me.cmdGiuPick.Location = New System.Drawing.Point(109, 1)
        Me.cmdGiuPick.Name = "cmdGiuPick"
        Me.cmdGiuPick.NTSContextMenu = Nothing
        Me.cmdGiuPick.Size = New System.Drawing.Size(40, 40)
        Me.cmdGiuPick.TabIndex = 13
        '
        'cmdSxPick
        '
        Me.cmdSxPick.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdSxPick.Appearance.Options.UseTextOptions = True
        Me.cmdSxPick.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdSxPick.Image = CType(resources.GetObject("cmdSxPick.Image"),System.Drawing.Image)
        Me.cmdSxPick.ImageText = ""
        Me.cmdSxPick.Location = New System.Drawing.Point(155, 1)
        Me.cmdSxPick.Name = "cmdSxPick"
        Me.cmdSxPick.NTSContextMenu = Nothing
        Me.cmdSxPick.Size = New System.Drawing.Size(40, 40)
        Me.cmdSxPick.TabIndex = 11
        '
        'pnPacco
        '
        Me.pnPacco.AllowDrop = True
        Me.pnPacco.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnPacco.Appearance.Options.UseBackColor = True
        Me.pnPacco.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnPacco.Controls.Add(Me.cmdOpz)
        Me.pnPacco.Controls.Add(Me.pnMenuPacco)
        Me.pnPacco.Controls.Add(Me.cmdSpostaSu)
        Me.pnPacco.Controls.Add(Me.grPacco2)
        Me.pnPacco.Controls.Add(Me.grPacco1)
        Me.pnPacco.Controls.Add(Me.cmdPick)
        Me.pnPacco.Controls.Add(Me.cmdSpostaGiu)
        Me.pnPacco.Controls.Add(Me.cbPacco2)
        Me.pnPacco.Controls.Add(Me.lbPacco2)
        Me.pnPacco.Controls.Add(Me.cbPacco1)
        Me.pnPacco.Controls.Add(Me.lbPacco1)
        Me.pnPacco.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnPacco.Location = New System.Drawing.Point(0, 276)
        Me.pnPacco.Name = "pnPacco"
        Me.pnPacco.NTSActiveTrasparency = True
        Me.pnPacco.Size = New System.Drawing.Size(240, 270)
        Me.pnPacco.TabIndex = 28
        Me.pnPacco.Text = "NtsPanel1"
        Me.pnPacco.Visible = False
        '
        'cmdOpz
        '
        Me.cmdOpz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdOpz.ImageText = ""
        Me.cmdOpz.Location = New System.Drawing.Point(178, 1)
        Me.cmdOpz.Name = "cmdOpz"
        Me.cmdOpz.NTSContextMenu = Nothing
        Me.cmdOpz.Size = New System.Drawing.Size(60, 30)
        Me.cmdOpz.TabIndex = 45
        Me.cmdOpz.Text = "Opzioni ->"
        '
        'pnMenuPacco
        '
        Me.pnMenuPacco.AllowDrop = True
        Me.pnMenuPacco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.pnMenuPacco.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnMenuPacco.Appearance.Options.UseBackColor = True
        Me.pnMenuPacco.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnMenuPacco.Controls.Add(Me.cmdMoviPac)
        Me.pnMenuPacco.Controls.Add(Me.cmdSpezzaPac)
        Me.pnMenuPacco.Controls.Add(Me.cmdCancPac)
        Me.pnMenuPacco.Controls.Add(Me.cmdCreaPacco)
        Me.pnMenuPacco.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnMenuPacco.Location = New System.Drawing.Point(0, 226)
        Me.pnMenuPacco.Name = "pnMenuPacco"
        Me.pnMenuPacco.NTSActiveTrasparency = True
        Me.pnMenuPacco.Size = New System.Drawing.Size(240, 44)
        Me.pnMenuPacco.TabIndex = 27
        Me.pnMenuPacco.Text = "Strumenti"
        '
        'cmdMoviPac
        '
        Me.cmdMoviPac.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdMoviPac.Appearance.Options.UseTextOptions = True
        Me.cmdMoviPac.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdMoviPac.ImageText = ""
        Me.cmdMoviPac.Location = New System.Drawing.Point(3, 1)
        Me.cmdMoviPac.Name = "cmdMoviPac"
        Me.cmdMoviPac.NTSContextMenu = Nothing
        Me.cmdMoviPac.Size = New System.Drawing.Size(57, 40)
        Me.cmdMoviPac.TabIndex = 10
        Me.cmdMoviPac.Text = "Cursore griglia"
        '
        'cmdSpezzaPac
        '
        Me.cmdSpezzaPac.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdSpezzaPac.ImageText = ""
        Me.cmdSpezzaPac.Location = New System.Drawing.Point(65, 1)
        Me.cmdSpezzaPac.Name = "cmdSpezzaPac"
        Me.cmdSpezzaPac.NTSContextMenu = Nothing
        Me.cmdSpezzaPac.Size = New System.Drawing.Size(56, 40)
        Me.cmdSpezzaPac.TabIndex = 12
        Me.cmdSpezzaPac.Text = "Spezza"
        '
        'cmdCancPac
        '
        Me.cmdCancPac.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),  _
            System.Windows.Forms.AnchorStyles)
        Me.cmdCancPac.Appearance.Options.UseTextOptions = True
        Me.cmdCancPac.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdCancPac.ImageText = ""
        Me.cmdCancPac.Location = New System.Drawing.Point(181, 1)
        Me.cmdCancPac.Name = "cmdCancPac"
        Me.cmdCancPac.NTSContextMenu = Nothing
        Me.cmdCancPac.Size = New System.Drawing.Size(56, 40)
        Me.cmdCancPac.TabIndex = 13
        Me.cmdCancPac.Text = "Cancella pacco"
        '
    End Sub


End Class
