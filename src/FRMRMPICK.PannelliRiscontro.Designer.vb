Imports System.Windows.Forms
Imports System.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports SytaVan.CLN__STD
Imports SytaVan.CLS_BANCOMAT
Imports SytaVan.CPC__CALL
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel
Imports SytaVan.CLS_HACCP
Imports SytaVan.CLS_PORTAFOGLIO
Imports SytaVan.CLS_TESSERE
Imports SytaVan.CLS_COMPLEMENTI
Imports SytaVan.CLS_MOVIMENTI
Imports SytaVan.CLS_UTENTE


Partial Public Class FRMRMPICK
    Inherits FRM__CHIL

    Private Sub InitializeComponentPannelliRiscontro()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMRMPICK))
        '
        'pnInformazioni
        '
        Me.pnInformazioni.Text = "Informazioni"
        Me.pnInformazioni.Visible = False
        '
        'lbBarcode
        '
        Me.lbBarcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbBarcode.BackColor = System.Drawing.Color.Transparent
        Me.lbBarcode.Location = New System.Drawing.Point(166, 2)
        Me.lbBarcode.Name = "lbBarcode"
        Me.lbBarcode.NTSDbField = ""
        Me.lbBarcode.Size = New System.Drawing.Size(72, 42)
        Me.lbBarcode.TabIndex = 21
        Me.lbBarcode.Tooltip = ""
        Me.lbBarcode.UseMnemonic = False
        '
        'lbUbicArt
        '
        Me.lbUbicArt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbUbicArt.BackColor = System.Drawing.Color.Transparent
        Me.lbUbicArt.Location = New System.Drawing.Point(84, 2)
        Me.lbUbicArt.Name = "lbUbicArt"
        Me.lbUbicArt.NTSDbField = ""
        Me.lbUbicArt.Size = New System.Drawing.Size(72, 42)
        Me.lbUbicArt.TabIndex = 20
        Me.lbUbicArt.Tooltip = ""
        Me.lbUbicArt.UseMnemonic = False
        '
        'lbEsistArt
        '
        Me.lbEsistArt.BackColor = System.Drawing.Color.Transparent
        Me.lbEsistArt.Location = New System.Drawing.Point(2, 2)
        Me.lbEsistArt.Name = "lbEsistArt"
        Me.lbEsistArt.NTSDbField = ""
        Me.lbEsistArt.Size = New System.Drawing.Size(72, 42)
        Me.lbEsistArt.TabIndex = 19
        Me.lbEsistArt.Tooltip = ""
        Me.lbEsistArt.UseMnemonic = False
        '
        'lbArticolo
        '
        Me.lbArticolo.AutoSize = True
        Me.lbArticolo.BackColor = System.Drawing.Color.Transparent
        Me.lbArticolo.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbArticolo.Location = New System.Drawing.Point(3, 46)
        Me.lbArticolo.Name = "lbArticolo"
        Me.lbArticolo.NTSDbField = ""
        Me.lbArticolo.Size = New System.Drawing.Size(56, 18)
        Me.lbArticolo.TabIndex = 18
        Me.lbArticolo.Text = "Articolo"
        Me.lbArticolo.Tooltip = ""
        Me.lbArticolo.UseMnemonic = False
        '
        'cmdDxInfo
        '
        Me.cmdDxInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDxInfo.Appearance.Options.UseTextOptions = True
        Me.cmdDxInfo.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdDxInfo.Image = CType(resources.GetObject("cmdDxInfo.Image"), System.Drawing.Image)
        Me.cmdDxInfo.ImageText = ""
        Me.cmdDxInfo.Location = New System.Drawing.Point(196, 227)
        Me.cmdDxInfo.Name = "cmdDxInfo"
        Me.cmdDxInfo.NTSContextMenu = Nothing
        Me.cmdDxInfo.Size = New System.Drawing.Size(40, 40)
        Me.cmdDxInfo.TabIndex = 15
        '
        'cmdSxInfo
        '
        Me.cmdSxInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSxInfo.Appearance.Options.UseTextOptions = True
        Me.cmdSxInfo.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdSxInfo.Image = CType(resources.GetObject("cmdSxInfo.Image"), System.Drawing.Image)
        Me.cmdSxInfo.ImageText = ""
        Me.cmdSxInfo.Location = New System.Drawing.Point(154, 227)
        Me.cmdSxInfo.Name = "cmdSxInfo"
        Me.cmdSxInfo.NTSContextMenu = Nothing
        Me.cmdSxInfo.Size = New System.Drawing.Size(40, 40)
        Me.cmdSxInfo.TabIndex = 15
        '
        'cmdSuInfo
        '
        Me.cmdSuInfo.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSuInfo.Appearance.Options.UseTextOptions = True
        Me.cmdSuInfo.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdSuInfo.Image = CType(resources.GetObject("cmdSuInfo.Image"), System.Drawing.Image)
        Me.cmdSuInfo.ImageText = ""
        Me.cmdSuInfo.Location = New System.Drawing.Point(67, 227)
        Me.cmdSuInfo.Name = "cmdSuInfo"
        Me.cmdSuInfo.NTSContextMenu = Nothing
        Me.cmdSuInfo.Size = New System.Drawing.Size(40, 40)
        Me.cmdSuInfo.TabIndex = 8
        '
        'grInfo
        '
        Me.grInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grInfo.EmbeddedNavigator.Name = ""
        Me.grInfo.Location = New System.Drawing.Point(3, 67)
        Me.grInfo.MainView = Me.grvInfo
        Me.grInfo.Name = "grInfo"
        Me.grInfo.Size = New System.Drawing.Size(234, 159)
        Me.grInfo.TabIndex = 7
        Me.grInfo.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvInfo})
        '
        'grvInfo
        '
        Me.grvInfo.ActiveFilterEnabled = False
        Me.grvInfo.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.xx_maga, Me.xx_ubicaz, Me.xx_barcode, Me.xx_quant})
        Me.grvInfo.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
        Me.grvInfo.Enabled = False
        Me.grvInfo.GridControl = Me.grInfo
        Me.grvInfo.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
        Me.grvInfo.MinRowHeight = 14
        Me.grvInfo.Name = "grvInfo"
        Me.grvInfo.NTSAllowDelete = True
        Me.grvInfo.NTSAllowInsert = True
        Me.grvInfo.NTSAllowUpdate = True
        Me.grvInfo.NTSMenuContext = Nothing
        Me.grvInfo.OptionsBehavior.Editable = False
        Me.grvInfo.OptionsCustomization.AllowRowSizing = True
        Me.grvInfo.OptionsFilter.AllowFilterEditor = False
        Me.grvInfo.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvInfo.OptionsNavigation.UseTabKey = False
        Me.grvInfo.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvInfo.OptionsView.ColumnAutoWidth = False
        Me.grvInfo.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvInfo.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvInfo.OptionsView.ShowGroupPanel = False
        Me.grvInfo.OptionsView.ShowIndicator = False
        Me.grvInfo.RowHeight = 14
        '
        'xx_maga
        '
        Me.xx_maga.AppearanceCell.Options.UseBackColor = True
        Me.xx_maga.AppearanceCell.Options.UseTextOptions = True
        Me.xx_maga.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_maga.Caption = "Mag."
        Me.xx_maga.Enabled = True
        Me.xx_maga.FieldName = "xx_maga"
        Me.xx_maga.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_maga.Name = "xx_maga"
        Me.xx_maga.NTSRepositoryComboBox = Nothing
        Me.xx_maga.NTSRepositoryItemCheck = Nothing
        Me.xx_maga.NTSRepositoryItemMemo = Nothing
        Me.xx_maga.NTSRepositoryItemText = Nothing
        Me.xx_maga.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_maga.OptionsFilter.AllowFilter = False
        Me.xx_maga.Visible = True
        Me.xx_maga.VisibleIndex = 0
        Me.xx_maga.Width = 60
        '
        'xx_ubicaz
        '
        Me.xx_ubicaz.AppearanceCell.Options.UseBackColor = True
        Me.xx_ubicaz.AppearanceCell.Options.UseTextOptions = True
        Me.xx_ubicaz.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_ubicaz.Caption = "Ubic."
        Me.xx_ubicaz.Enabled = True
        Me.xx_ubicaz.FieldName = "xx_ubicaz"
        Me.xx_ubicaz.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_ubicaz.Name = "xx_ubicaz"
        Me.xx_ubicaz.NTSRepositoryComboBox = Nothing
        Me.xx_ubicaz.NTSRepositoryItemCheck = Nothing
        Me.xx_ubicaz.NTSRepositoryItemMemo = Nothing
        Me.xx_ubicaz.NTSRepositoryItemText = Nothing
        Me.xx_ubicaz.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_ubicaz.OptionsFilter.AllowFilter = False
        Me.xx_ubicaz.Visible = True
        Me.xx_ubicaz.VisibleIndex = 1
        Me.xx_ubicaz.Width = 60
        '
        'xx_barcode
        '
        Me.xx_barcode.AppearanceCell.Options.UseBackColor = True
        Me.xx_barcode.AppearanceCell.Options.UseTextOptions = True
        Me.xx_barcode.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_barcode.Caption = "Barcode"
        Me.xx_barcode.Enabled = True
        Me.xx_barcode.FieldName = "xx_barcode"
        Me.xx_barcode.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_barcode.Name = "xx_barcode"
        Me.xx_barcode.NTSRepositoryComboBox = Nothing
        Me.xx_barcode.NTSRepositoryItemCheck = Nothing
        Me.xx_barcode.NTSRepositoryItemMemo = Nothing
        Me.xx_barcode.NTSRepositoryItemText = Nothing
        Me.xx_barcode.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_barcode.OptionsFilter.AllowFilter = False
        Me.xx_barcode.Visible = True
        Me.xx_barcode.VisibleIndex = 2
        Me.xx_barcode.Width = 60
        '
        'xx_quant
        '
        Me.xx_quant.AppearanceCell.Options.UseBackColor = True
        Me.xx_quant.AppearanceCell.Options.UseTextOptions = True
        Me.xx_quant.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_quant.Caption = "Qtà"
        Me.xx_quant.Enabled = True
        Me.xx_quant.FieldName = "xx_quant"
        Me.xx_quant.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_quant.Name = "xx_quant"
        Me.xx_quant.NTSRepositoryComboBox = Nothing
        Me.xx_quant.NTSRepositoryItemCheck = Nothing
        Me.xx_quant.NTSRepositoryItemMemo = Nothing
        Me.xx_quant.NTSRepositoryItemText = Nothing
        Me.xx_quant.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_quant.OptionsFilter.AllowFilter = False
        Me.xx_quant.Visible = True
        Me.xx_quant.VisibleIndex = 3
        Me.xx_quant.Width = 60
        '
        'cmdGiuInfo
        '
        Me.cmdGiuInfo.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdGiuInfo.Appearance.Options.UseTextOptions = True
        Me.cmdGiuInfo.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdGiuInfo.Image = CType(resources.GetObject("cmdGiuInfo.Image"), System.Drawing.Image)
        Me.cmdGiuInfo.ImageText = ""
        Me.cmdGiuInfo.Location = New System.Drawing.Point(109, 227)
        Me.cmdGiuInfo.Name = "cmdGiuInfo"
        Me.cmdGiuInfo.NTSContextMenu = Nothing
        Me.cmdGiuInfo.Size = New System.Drawing.Size(40, 40)
        Me.cmdGiuInfo.TabIndex = 9
        '
        'cmdAnnullaInfo
        '
        Me.cmdAnnullaInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnullaInfo.Appearance.Options.UseTextOptions = True
        Me.cmdAnnullaInfo.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdAnnullaInfo.Image = CType(resources.GetObject("cmdAnnullaInfo.Image"), System.Drawing.Image)
        Me.cmdAnnullaInfo.ImageText = ""
        Me.cmdAnnullaInfo.Location = New System.Drawing.Point(3, 227)
        Me.cmdAnnullaInfo.Name = "cmdAnnullaInfo"
        Me.cmdAnnullaInfo.NTSContextMenu = Nothing
        Me.cmdAnnullaInfo.Size = New System.Drawing.Size(58, 40)
        Me.cmdAnnullaInfo.TabIndex = 4
        '
        'pnUbicaz
        '
        Me.pnUbicaz.AllowDrop = True
        Me.pnUbicaz.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnUbicaz.Appearance.Options.UseBackColor = True
        Me.pnUbicaz.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnUbicaz.Controls.Add(Me.edUbic)
        Me.pnUbicaz.Controls.Add(Me.cmdUbicaz)
        Me.pnUbicaz.Controls.Add(Me.lbUbic)
        Me.pnUbicaz.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnUbicaz.Location = New System.Drawing.Point(975, 176)
        Me.pnUbicaz.Name = "pnUbicaz"
        Me.pnUbicaz.NTSActiveTrasparency = True
        Me.pnUbicaz.Size = New System.Drawing.Size(240, 32)
        Me.pnUbicaz.TabIndex = 34
        Me.pnUbicaz.Text = "NtsPanel8"
        Me.pnUbicaz.Visible = False
        '
        'edUbic
        '
        Me.edUbic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edUbic.Cursor = System.Windows.Forms.Cursors.Default
        Me.edUbic.Location = New System.Drawing.Point(141, 3)
        Me.edUbic.Name = "edUbic"
        Me.edUbic.NTSDbField = ""
        Me.edUbic.NTSForzaVisZoom = False
        Me.edUbic.NTSOldValue = ""
        Me.edUbic.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edUbic.Properties.Appearance.Options.UseFont = True
        Me.edUbic.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edUbic.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edUbic.Properties.AutoHeight = False
        Me.edUbic.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edUbic.Properties.MaxLength = 65536
        Me.edUbic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edUbic.Size = New System.Drawing.Size(96, 26)
        Me.edUbic.TabIndex = 6
        '
        'cmdUbicaz
        '
        Me.cmdUbicaz.Image = CType(resources.GetObject("cmdUbicaz.Image"), System.Drawing.Image)
        Me.cmdUbicaz.ImageText = ""
        Me.cmdUbicaz.Location = New System.Drawing.Point(1, 1)
        Me.cmdUbicaz.Name = "cmdUbicaz"
        Me.cmdUbicaz.NTSContextMenu = Nothing
        Me.cmdUbicaz.Size = New System.Drawing.Size(43, 30)
        Me.cmdUbicaz.TabIndex = 27
        '
        'lbUbic
        '
        Me.lbUbic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbUbic.BackColor = System.Drawing.Color.Transparent
        Me.lbUbic.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUbic.Location = New System.Drawing.Point(43, 0)
        Me.lbUbic.Name = "lbUbic"
        Me.lbUbic.NTSDbField = ""
        Me.lbUbic.Size = New System.Drawing.Size(200, 32)
        Me.lbUbic.TabIndex = 6
        Me.lbUbic.Text = "Ubicazione"
        Me.lbUbic.Tooltip = ""
        Me.lbUbic.UseMnemonic = False
        '
        'pnMatr
        '
        Me.pnMatr.AllowDrop = True
        Me.pnMatr.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnMatr.Appearance.Options.UseBackColor = True
        Me.pnMatr.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnMatr.Controls.Add(Me.edMatr)
        Me.pnMatr.Controls.Add(Me.cmdMatr)
        Me.pnMatr.Controls.Add(Me.lbMatr)
        Me.pnMatr.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnMatr.Location = New System.Drawing.Point(975, 140)
        Me.pnMatr.Name = "pnMatr"
        Me.pnMatr.NTSActiveTrasparency = True
        Me.pnMatr.Size = New System.Drawing.Size(240, 32)
        Me.pnMatr.TabIndex = 36
        Me.pnMatr.Text = "NtsPanel6"
        Me.pnMatr.Visible = False
        '
        'edMatr
        '
        Me.edMatr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edMatr.Cursor = System.Windows.Forms.Cursors.Default
        Me.edMatr.Location = New System.Drawing.Point(93, 3)
        Me.edMatr.Name = "edMatr"
        Me.edMatr.NTSDbField = ""
        Me.edMatr.NTSForzaVisZoom = False
        Me.edMatr.NTSOldValue = ""
        Me.edMatr.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edMatr.Properties.Appearance.Options.UseFont = True
        Me.edMatr.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edMatr.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edMatr.Properties.AutoHeight = False
        Me.edMatr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edMatr.Properties.MaxLength = 65536
        Me.edMatr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edMatr.Size = New System.Drawing.Size(144, 26)
        Me.edMatr.TabIndex = 6
        '
        'cmdMatr
        '
        Me.cmdMatr.Image = CType(resources.GetObject("cmdMatr.Image"), System.Drawing.Image)
        Me.cmdMatr.ImageText = ""
        Me.cmdMatr.Location = New System.Drawing.Point(1, 1)
        Me.cmdMatr.Name = "cmdMatr"
        Me.cmdMatr.NTSContextMenu = Nothing
        Me.cmdMatr.Size = New System.Drawing.Size(43, 30)
        Me.cmdMatr.TabIndex = 27
        '
        'lbMatr
        '
        Me.lbMatr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbMatr.BackColor = System.Drawing.Color.Transparent
        Me.lbMatr.Location = New System.Drawing.Point(43, 0)
        Me.lbMatr.Name = "lbMatr"
        Me.lbMatr.NTSDbField = ""
        Me.lbMatr.Size = New System.Drawing.Size(197, 32)
        Me.lbMatr.TabIndex = 6
        Me.lbMatr.Text = "Matric"
        Me.lbMatr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbMatr.Tooltip = ""
        Me.lbMatr.UseMnemonic = False
        '
        'pnComm
        '
        Me.pnComm.AllowDrop = True
        Me.pnComm.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnComm.Appearance.Options.UseBackColor = True
        Me.pnComm.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnComm.Controls.Add(Me.edComm)
        Me.pnComm.Controls.Add(Me.cmdComm)
        Me.pnComm.Controls.Add(Me.lbComm)
        Me.pnComm.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnComm.Location = New System.Drawing.Point(975, 105)
        Me.pnComm.Name = "pnComm"
        Me.pnComm.NTSActiveTrasparency = True
        Me.pnComm.Size = New System.Drawing.Size(240, 32)
        Me.pnComm.TabIndex = 33
        Me.pnComm.Text = "NtsPanel5"
        Me.pnComm.Visible = False
        '
        'edComm
        '
        Me.edComm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edComm.Cursor = System.Windows.Forms.Cursors.Default
        Me.edComm.EditValue = "0"
        Me.edComm.Location = New System.Drawing.Point(93, 3)
        Me.edComm.Name = "edComm"
        Me.edComm.NTSDbField = ""
        Me.edComm.NTSFormat = "0"
        Me.edComm.NTSForzaVisZoom = False
        Me.edComm.NTSOldValue = ""
        Me.edComm.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edComm.Properties.Appearance.Options.UseFont = True
        Me.edComm.Properties.Appearance.Options.UseTextOptions = True
        Me.edComm.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edComm.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edComm.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edComm.Properties.AutoHeight = False
        Me.edComm.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edComm.Properties.MaxLength = 65536
        Me.edComm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edComm.Size = New System.Drawing.Size(144, 26)
        Me.edComm.TabIndex = 8
        '
        'cmdComm
        '
        Me.cmdComm.Image = CType(resources.GetObject("cmdComm.Image"), System.Drawing.Image)
        Me.cmdComm.ImageText = ""
        Me.cmdComm.Location = New System.Drawing.Point(1, 1)
        Me.cmdComm.Name = "cmdComm"
        Me.cmdComm.NTSContextMenu = Nothing
        Me.cmdComm.Size = New System.Drawing.Size(43, 30)
        Me.cmdComm.TabIndex = 27
        '
        'lbComm
        '
        Me.lbComm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbComm.BackColor = System.Drawing.Color.Transparent
        Me.lbComm.Location = New System.Drawing.Point(43, 0)
        Me.lbComm.Name = "lbComm"
        Me.lbComm.NTSDbField = ""
        Me.lbComm.Size = New System.Drawing.Size(197, 32)
        Me.lbComm.TabIndex = 6
        Me.lbComm.Text = "Comm"
        Me.lbComm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbComm.Tooltip = ""
        Me.lbComm.UseMnemonic = False
        '
        'pnLotto
        '
        Me.pnLotto.AllowDrop = True
        Me.pnLotto.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnLotto.Appearance.Options.UseBackColor = True
        Me.pnLotto.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnLotto.Controls.Add(Me.edLotto)
        Me.pnLotto.Controls.Add(Me.cmdLotto)
        Me.pnLotto.Controls.Add(Me.lbLotto)
        Me.pnLotto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnLotto.Location = New System.Drawing.Point(975, 70)
        Me.pnLotto.Name = "pnLotto"
        Me.pnLotto.NTSActiveTrasparency = True
        Me.pnLotto.Size = New System.Drawing.Size(240, 32)
        Me.pnLotto.TabIndex = 30
        Me.pnLotto.Text = "NtsPanel4"
        Me.pnLotto.Visible = False
        '
        'edLotto
        '
        Me.edLotto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edLotto.Cursor = System.Windows.Forms.Cursors.Default
        Me.edLotto.EditValue = ""
        Me.edLotto.Location = New System.Drawing.Point(93, 3)
        Me.edLotto.Name = "edLotto"
        Me.edLotto.NTSDbField = ""
        Me.edLotto.NTSForzaVisZoom = False
        Me.edLotto.NTSOldValue = ""
        Me.edLotto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edLotto.Properties.Appearance.Options.UseFont = True
        Me.edLotto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edLotto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edLotto.Properties.AutoHeight = False
        Me.edLotto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edLotto.Properties.MaxLength = 65536
        Me.edLotto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edLotto.Size = New System.Drawing.Size(144, 26)
        Me.edLotto.TabIndex = 6
        '
        'cmdLotto
        '
        Me.cmdLotto.Image = CType(resources.GetObject("cmdLotto.Image"), System.Drawing.Image)
        Me.cmdLotto.ImageText = ""
        Me.cmdLotto.Location = New System.Drawing.Point(1, 1)
        Me.cmdLotto.Name = "cmdLotto"
        Me.cmdLotto.NTSContextMenu = Nothing
        Me.cmdLotto.Size = New System.Drawing.Size(43, 30)
        Me.cmdLotto.TabIndex = 27
        '
        'lbLotto
        '
        Me.lbLotto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbLotto.BackColor = System.Drawing.Color.Transparent
        Me.lbLotto.Location = New System.Drawing.Point(43, 0)
        Me.lbLotto.Name = "lbLotto"
        Me.lbLotto.NTSDbField = ""
        Me.lbLotto.Size = New System.Drawing.Size(197, 32)
        Me.lbLotto.TabIndex = 6
        Me.lbLotto.Text = "Lotto"
        Me.lbLotto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbLotto.Tooltip = ""
        Me.lbLotto.UseMnemonic = False
        '
        'pnTagl
        '
        Me.pnTagl.AllowDrop = True
        Me.pnTagl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnTagl.Appearance.Options.UseBackColor = True
        Me.pnTagl.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnTagl.Controls.Add(Me.cmdTaglok)
        Me.pnTagl.Controls.Add(Me.cbTagl)
        Me.pnTagl.Controls.Add(Me.cmdTagl)
        Me.pnTagl.Controls.Add(Me.lbTagl)
        Me.pnTagl.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnTagl.Location = New System.Drawing.Point(975, 35)
        Me.pnTagl.Name = "pnTagl"
        Me.pnTagl.NTSActiveTrasparency = True
        Me.pnTagl.Size = New System.Drawing.Size(240, 32)
        Me.pnTagl.TabIndex = 31
        Me.pnTagl.Text = "NtsPanel3"
        Me.pnTagl.Visible = False
        '
        'cmdTaglok
        '
        Me.cmdTaglok.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTaglok.ImageText = ""
        Me.cmdTaglok.Location = New System.Drawing.Point(196, 1)
        Me.cmdTaglok.Name = "cmdTaglok"
        Me.cmdTaglok.NTSContextMenu = Nothing
        Me.cmdTaglok.Size = New System.Drawing.Size(43, 30)
        Me.cmdTaglok.TabIndex = 10
        Me.cmdTaglok.Text = "Ok"
        '
        'cbTagl
        '
        Me.cbTagl.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbTagl.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbTagl.DataSource = Nothing
        Me.cbTagl.DisplayMember = ""
        Me.cbTagl.Location = New System.Drawing.Point(93, 3)
        Me.cbTagl.Name = "cbTagl"
        Me.cbTagl.NTSDbField = ""
        Me.cbTagl.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTagl.Properties.Appearance.Options.UseFont = True
        Me.cbTagl.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTagl.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cbTagl.Properties.AutoHeight = False
        Me.cbTagl.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbTagl.Properties.DropDownRows = 30
        Me.cbTagl.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbTagl.SelectedValue = ""
        Me.cbTagl.Size = New System.Drawing.Size(102, 26)
        Me.cbTagl.TabIndex = 9
        Me.cbTagl.ValueMember = ""
        '
        'cmdTagl
        '
        Me.cmdTagl.Image = CType(resources.GetObject("cmdTagl.Image"), System.Drawing.Image)
        Me.cmdTagl.ImageText = ""
        Me.cmdTagl.Location = New System.Drawing.Point(1, 1)
        Me.cmdTagl.Name = "cmdTagl"
        Me.cmdTagl.NTSContextMenu = Nothing
        Me.cmdTagl.Size = New System.Drawing.Size(43, 30)
        Me.cmdTagl.TabIndex = 8
        '
        'lbTagl
        '
        Me.lbTagl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTagl.BackColor = System.Drawing.Color.Transparent
        Me.lbTagl.Location = New System.Drawing.Point(43, 0)
        Me.lbTagl.Name = "lbTagl"
        Me.lbTagl.NTSDbField = ""
        Me.lbTagl.Size = New System.Drawing.Size(197, 33)
        Me.lbTagl.TabIndex = 6
        Me.lbTagl.Text = "Taglia"
        Me.lbTagl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbTagl.Tooltip = ""
        Me.lbTagl.UseMnemonic = False
        '
        'pnFase
        '
        Me.pnFase.AllowDrop = True
        Me.pnFase.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnFase.Appearance.Options.UseBackColor = True
        Me.pnFase.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnFase.Controls.Add(Me.cmdFaseok)
        Me.pnFase.Controls.Add(Me.cbFase)
        Me.pnFase.Controls.Add(Me.cmdFase)
        Me.pnFase.Controls.Add(Me.lbFase)
        Me.pnFase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnFase.Location = New System.Drawing.Point(975, 0)
        Me.pnFase.Name = "pnFase"
        Me.pnFase.NTSActiveTrasparency = True
        Me.pnFase.Size = New System.Drawing.Size(240, 32)
        Me.pnFase.TabIndex = 32
        Me.pnFase.Text = "NtsPanel2"
        Me.pnFase.Visible = False
        '
        'cmdFaseok
        '
        Me.cmdFaseok.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFaseok.ImageText = ""
        Me.cmdFaseok.Location = New System.Drawing.Point(196, 1)
        Me.cmdFaseok.Name = "cmdFaseok"
        Me.cmdFaseok.NTSContextMenu = Nothing
        Me.cmdFaseok.Size = New System.Drawing.Size(43, 30)
        Me.cmdFaseok.TabIndex = 8
        Me.cmdFaseok.Text = "Ok"
        '
        'cbFase
        '
        Me.cbFase.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFase.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbFase.DataSource = Nothing
        Me.cbFase.DisplayMember = ""
        Me.cbFase.Location = New System.Drawing.Point(93, 3)
        Me.cbFase.Name = "cbFase"
        Me.cbFase.NTSDbField = ""
        Me.cbFase.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFase.Properties.Appearance.Options.UseFont = True
        Me.cbFase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFase.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cbFase.Properties.AutoHeight = False
        Me.cbFase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbFase.Properties.DropDownRows = 30
        Me.cbFase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbFase.SelectedValue = ""
        Me.cbFase.Size = New System.Drawing.Size(102, 26)
        Me.cbFase.TabIndex = 7
        Me.cbFase.ValueMember = ""
        '
        'cmdFase
        '
        Me.cmdFase.Image = CType(resources.GetObject("cmdFase.Image"), System.Drawing.Image)
        Me.cmdFase.ImageText = ""
        Me.cmdFase.Location = New System.Drawing.Point(1, 1)
        Me.cmdFase.Name = "cmdFase"
        Me.cmdFase.NTSContextMenu = Nothing
        Me.cmdFase.Size = New System.Drawing.Size(43, 30)
        Me.cmdFase.TabIndex = 4
        '
        'lbFase
        '
        Me.lbFase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbFase.BackColor = System.Drawing.Color.Transparent
        Me.lbFase.Location = New System.Drawing.Point(43, 0)
        Me.lbFase.Name = "lbFase"
        Me.lbFase.NTSDbField = ""
        Me.lbFase.Size = New System.Drawing.Size(197, 32)
        Me.lbFase.TabIndex = 6
        Me.lbFase.Text = "Fase"
        Me.lbFase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbFase.Tooltip = ""
        Me.lbFase.UseMnemonic = False
        '
        'pnQta
        '
        Me.pnQta.AllowDrop = True
        Me.pnQta.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnQta.Appearance.Options.UseBackColor = True
        Me.pnQta.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnQta.Controls.Add(Me.edMLotto)
        Me.pnQta.Controls.Add(Me.cmdLottoQta)
        Me.pnQta.Controls.Add(Me.cmdCancQta)
        Me.pnQta.Controls.Add(Me.edQta)
        Me.pnQta.Controls.Add(Me.lbLottoQta)
        Me.pnQta.Controls.Add(Me.cmdIndQta)
        Me.pnQta.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnQta.Location = New System.Drawing.Point(0, 599)
        Me.pnQta.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.pnQta.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnQta.Name = "pnQta"
        Me.pnQta.NTSActiveTrasparency = True
        Me.pnQta.Size = New System.Drawing.Size(240, 44)
        Me.pnQta.TabIndex = 26
        Me.pnQta.Text = "Movimento"
        Me.pnQta.Visible = False
        '
        'edMLotto
        '
        Me.edMLotto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edMLotto.Cursor = System.Windows.Forms.Cursors.Default
        Me.edMLotto.Location = New System.Drawing.Point(114, 15)
        Me.edMLotto.Name = "edMLotto"
        Me.edMLotto.NTSDbField = ""
        Me.edMLotto.NTSForzaVisZoom = False
        Me.edMLotto.NTSOldValue = ""
        Me.edMLotto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edMLotto.Properties.Appearance.Options.UseFont = True
        Me.edMLotto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edMLotto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edMLotto.Properties.AutoHeight = False
        Me.edMLotto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edMLotto.Properties.MaxLength = 65536
        Me.edMLotto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edMLotto.Size = New System.Drawing.Size(94, 26)
        Me.edMLotto.TabIndex = 31
        Me.edMLotto.Visible = False
        '
        'cmdLottoQta
        '
        Me.cmdLottoQta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdLottoQta.Appearance.Options.UseTextOptions = True
        Me.cmdLottoQta.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdLottoQta.ImageText = ""
        Me.cmdLottoQta.Location = New System.Drawing.Point(65, 1)
        Me.cmdLottoQta.Name = "cmdLottoQta"
        Me.cmdLottoQta.NTSContextMenu = Nothing
        Me.cmdLottoQta.Size = New System.Drawing.Size(47, 40)
        Me.cmdLottoQta.TabIndex = 30
        Me.cmdLottoQta.Text = "Lotto"
        '
        'cmdCancQta
        '
        Me.cmdCancQta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancQta.Image = CType(resources.GetObject("cmdCancQta.Image"), System.Drawing.Image)
    End Sub


    End Class
