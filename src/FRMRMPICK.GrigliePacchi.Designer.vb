Partial Class FRMRMPICK
    Inherits FRM__CHIL

    Private Sub InitializeComponentGrigliePacchi()
        '
        'cmdCreaPacco
        '
        Me.cmdCreaPacco.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCreaPacco.Appearance.Options.UseTextOptions = True
        Me.cmdCreaPacco.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdCreaPacco.ImageText = ""
        Me.cmdCreaPacco.Location = New System.Drawing.Point(122, 1)
        Me.cmdCreaPacco.Name = "cmdCreaPacco"
        Me.cmdCreaPacco.NTSContextMenu = Nothing
        Me.cmdCreaPacco.Size = New System.Drawing.Size(58, 40)
        Me.cmdCreaPacco.TabIndex = 26
        Me.cmdCreaPacco.Text = "Crea pacco"
        '
        'cmdSpostaSu
        '
        Me.cmdSpostaSu.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdSpostaSu.Appearance.Options.UseTextOptions = True
        Me.cmdSpostaSu.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdSpostaSu.ImageText = ""
        Me.cmdSpostaSu.Location = New System.Drawing.Point(178, 115)
        Me.cmdSpostaSu.Name = "cmdSpostaSu"
        Me.cmdSpostaSu.NTSContextMenu = Nothing
        Me.cmdSpostaSu.Size = New System.Drawing.Size(60, 27)
        Me.cmdSpostaSu.TabIndex = 44
        Me.cmdSpostaSu.Text = "Sposta Su"
        '
        'grPacco2
        '
        Me.grPacco2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.grPacco2.EmbeddedNavigator.Name = ""
        Me.grPacco2.Location = New System.Drawing.Point(3, 143)
        Me.grPacco2.MainView = Me.grvPacco2
        Me.grPacco2.Name = "grPacco2"
        Me.grPacco2.Size = New System.Drawing.Size(234, 82)
        Me.grPacco2.TabIndex = 43
        Me.grPacco2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvPacco2})
        '
        'grvPacco2
        '
        Me.grvPacco2.ActiveFilterEnabled = False
        Me.grvPacco2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.xx_p2codart, Me.xx_p2descr, Me.xx_p2fase, Me.xx_p2commeca, Me.xx_p2lotto, Me.xx_p2matric, Me.xx_p2tctaglia, Me.xx_p2ump, Me.xx_p2quant, Me.xx_p2quantriscr, Me.xx_p2unmis, Me.xx_p2colli, Me.xx_p2colliriscr, Me.xx_p2ubicaz, Me.xx_p2colore})
        Me.grvPacco2.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
        Me.grvPacco2.Enabled = False
        Me.grvPacco2.GridControl = Me.grPacco2
        Me.grvPacco2.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvPacco2.MinRowHeight = 14
        Me.grvPacco2.Name = "grvPacco2"
        Me.grvPacco2.NTSAllowDelete = True
        Me.grvPacco2.NTSAllowInsert = True
        Me.grvPacco2.NTSAllowUpdate = True
        Me.grvPacco2.NTSMenuContext = Nothing
        Me.grvPacco2.OptionsBehavior.Editable = False
        Me.grvPacco2.OptionsCustomization.AllowRowSizing = True
        Me.grvPacco2.OptionsFilter.AllowFilterEditor = False
        Me.grvPacco2.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvPacco2.OptionsNavigation.UseTabKey = False
        Me.grvPacco2.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvPacco2.OptionsView.ColumnAutoWidth = False
        Me.grvPacco2.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvPacco2.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvPacco2.OptionsView.ShowGroupPanel = False
        Me.grvPacco2.OptionsView.ShowIndicator = False
        Me.grvPacco2.RowHeight = 14
        '
        'xx_p2codart
        '
        Me.xx_p2codart.AppearanceCell.Options.UseBackColor = True
        Me.xx_p2codart.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p2codart.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p2codart.Caption = "Art."
        Me.xx_p2codart.Enabled = True
        Me.xx_p2codart.FieldName = "xx_p2codart"
        Me.xx_p2codart.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p2codart.Name = "xx_p2codart"
        Me.xx_p2codart.NTSRepositoryComboBox = Nothing
        Me.xx_p2codart.NTSRepositoryItemCheck = Nothing
        Me.xx_p2codart.NTSRepositoryItemMemo = Nothing
        Me.xx_p2codart.NTSRepositoryItemText = Nothing
        Me.xx_p2codart.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p2codart.OptionsFilter.AllowFilter = False
        Me.xx_p2codart.Visible = True
        Me.xx_p2codart.VisibleIndex = 0
        Me.xx_p2codart.Width = 54
        '
        'xx_p2descr
        '
        Me.xx_p2descr.AppearanceCell.Options.UseBackColor = True
        Me.xx_p2descr.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p2descr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p2descr.Caption = "Descr."
        Me.xx_p2descr.Enabled = True
        Me.xx_p2descr.FieldName = "xx_p2descr"
        Me.xx_p2descr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p2descr.Name = "xx_p2descr"
        Me.xx_p2descr.NTSRepositoryComboBox = Nothing
        Me.xx_p2descr.NTSRepositoryItemCheck = Nothing
        Me.xx_p2descr.NTSRepositoryItemMemo = Nothing
        Me.xx_p2descr.NTSRepositoryItemText = Nothing
        Me.xx_p2descr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p2descr.OptionsFilter.AllowFilter = False
        Me.xx_p2descr.Width = 54
        '
        'xx_p2fase
        '
        Me.xx_p2fase.AppearanceCell.Options.UseBackColor = True
        Me.xx_p2fase.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p2fase.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p2fase.Caption = "Fase"
        Me.xx_p2fase.Enabled = True
        Me.xx_p2fase.FieldName = "xx_p2fase"
        Me.xx_p2fase.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p2fase.Name = "xx_p2fase"
        Me.xx_p2fase.NTSRepositoryComboBox = Nothing
        Me.xx_p2fase.NTSRepositoryItemCheck = Nothing
        Me.xx_p2fase.NTSRepositoryItemMemo = Nothing
        Me.xx_p2fase.NTSRepositoryItemText = Nothing
        Me.xx_p2fase.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p2fase.OptionsFilter.AllowFilter = False
        Me.xx_p2fase.Visible = True
        Me.xx_p2fase.VisibleIndex = 1
        Me.xx_p2fase.Width = 47
        '
        'xx_p2commeca
        '
        Me.xx_p2commeca.AppearanceCell.Options.UseBackColor = True
        Me.xx_p2commeca.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p2commeca.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p2commeca.Caption = "Comm."
        Me.xx_p2commeca.Enabled = True
        Me.xx_p2commeca.FieldName = "xx_p2commeca"
        Me.xx_p2commeca.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p2commeca.Name = "xx_p2commeca"
        Me.xx_p2commeca.NTSRepositoryComboBox = Nothing
        Me.xx_p2commeca.NTSRepositoryItemCheck = Nothing
        Me.xx_p2commeca.NTSRepositoryItemMemo = Nothing
        Me.xx_p2commeca.NTSRepositoryItemText = Nothing
        Me.xx_p2commeca.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p2commeca.OptionsFilter.AllowFilter = False
        Me.xx_p2commeca.Visible = True
        Me.xx_p2commeca.VisibleIndex = 2
        Me.xx_p2commeca.Width = 34
        '
        'xx_p2lotto
        '
        Me.xx_p2lotto.AppearanceCell.Options.UseBackColor = True
        Me.xx_p2lotto.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p2lotto.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p2lotto.Caption = "Lotto"
        Me.xx_p2lotto.Enabled = True
        Me.xx_p2lotto.FieldName = "xx_p2lotto"
        Me.xx_p2lotto.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p2lotto.Name = "xx_p2lotto"
        Me.xx_p2lotto.NTSRepositoryComboBox = Nothing
        Me.xx_p2lotto.NTSRepositoryItemCheck = Nothing
        Me.xx_p2lotto.NTSRepositoryItemMemo = Nothing
        Me.xx_p2lotto.NTSRepositoryItemText = Nothing
        Me.xx_p2lotto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p2lotto.OptionsFilter.AllowFilter = False
        Me.xx_p2lotto.Visible = True
        Me.xx_p2lotto.VisibleIndex = 3
        Me.xx_p2lotto.Width = 60
        '
        'xx_p2matric
        '
        Me.xx_p2matric.AppearanceCell.Options.UseBackColor = True
        Me.xx_p2matric.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p2matric.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p2matric.Caption = "Matric"
        Me.xx_p2matric.Enabled = True
        Me.xx_p2matric.FieldName = "xx_p2matric"
        Me.xx_p2matric.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p2matric.Name = "xx_p2matric"
        Me.xx_p2matric.NTSRepositoryComboBox = Nothing
        Me.xx_p2matric.NTSRepositoryItemCheck = Nothing
        Me.xx_p2matric.NTSRepositoryItemMemo = Nothing
        Me.xx_p2matric.NTSRepositoryItemText = Nothing
        Me.xx_p2matric.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p2matric.OptionsFilter.AllowFilter = False
        Me.xx_p2matric.Visible = True
        Me.xx_p2matric.VisibleIndex = 4
        Me.xx_p2matric.Width = 60
        '
        'xx_p2tctaglia
        '
        Me.xx_p2tctaglia.AppearanceCell.Options.UseBackColor = True
        Me.xx_p2tctaglia.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p2tctaglia.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p2tctaglia.Caption = "Taglia"
        Me.xx_p2tctaglia.Enabled = True
        Me.xx_p2tctaglia.FieldName = "xx_p2tctaglia"
        Me.xx_p2tctaglia.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p2tctaglia.Name = "xx_p2tctaglia"
        Me.xx_p2tctaglia.NTSRepositoryComboBox = Nothing
        Me.xx_p2tctaglia.NTSRepositoryItemCheck = Nothing
        Me.xx_p2tctaglia.NTSRepositoryItemMemo = Nothing
        Me.xx_p2tctaglia.NTSRepositoryItemText = Nothing
        Me.xx_p2tctaglia.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p2tctaglia.OptionsFilter.AllowFilter = False
        Me.xx_p2tctaglia.Visible = True
        Me.xx_p2tctaglia.VisibleIndex = 5
        Me.xx_p2tctaglia.Width = 60
        '
        'xx_p2ump
        '
        Me.xx_p2ump.AppearanceCell.Options.UseBackColor = True
        Me.xx_p2ump.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p2ump.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p2ump.Caption = "UMP"
        Me.xx_p2ump.Enabled = True
        Me.xx_p2ump.FieldName = "xx_p2ump"
        Me.xx_p2ump.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p2ump.Name = "xx_p2ump"
        Me.xx_p2ump.NTSRepositoryComboBox = Nothing
        Me.xx_p2ump.NTSRepositoryItemCheck = Nothing
        Me.xx_p2ump.NTSRepositoryItemMemo = Nothing
        Me.xx_p2ump.NTSRepositoryItemText = Nothing
        Me.xx_p2ump.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p2ump.OptionsFilter.AllowFilter = False
        Me.xx_p2ump.Visible = True
        Me.xx_p2ump.VisibleIndex = 6
        Me.xx_p2ump.Width = 60
        '
        'xx_p2quant
        '
        Me.xx_p2quant.AppearanceCell.Options.UseBackColor = True
        Me.xx_p2quant.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p2quant.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p2quant.Caption = "Qta"
        Me.xx_p2quant.Enabled = True
        Me.xx_p2quant.FieldName = "xx_p2quant"
        Me.xx_p2quant.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p2quant.Name = "xx_p2quant"
        Me.xx_p2quant.NTSRepositoryComboBox = Nothing
        Me.xx_p2quant.NTSRepositoryItemCheck = Nothing
        Me.xx_p2quant.NTSRepositoryItemMemo = Nothing
        Me.xx_p2quant.NTSRepositoryItemText = Nothing
        Me.xx_p2quant.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p2quant.OptionsFilter.AllowFilter = False
        Me.xx_p2quant.Visible = True
        Me.xx_p2quant.VisibleIndex = 7
        Me.xx_p2quant.Width = 60
        '
        'xx_p2quantriscr
        '
        Me.xx_p2quantriscr.AppearanceCell.Options.UseBackColor = True
        Me.xx_p2quantriscr.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p2quantriscr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p2quantriscr.Caption = "Qta risc"
        Me.xx_p2quantriscr.Enabled = True
        Me.xx_p2quantriscr.FieldName = "xx_p2quantriscr"
        Me.xx_p2quantriscr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p2quantriscr.Name = "xx_p2quantriscr"
        Me.xx_p2quantriscr.NTSRepositoryComboBox = Nothing
        Me.xx_p2quantriscr.NTSRepositoryItemCheck = Nothing
        Me.xx_p2quantriscr.NTSRepositoryItemMemo = Nothing
        Me.xx_p2quantriscr.NTSRepositoryItemText = Nothing
        Me.xx_p2quantriscr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p2quantriscr.OptionsFilter.AllowFilter = False
        Me.xx_p2quantriscr.Visible = True
        Me.xx_p2quantriscr.VisibleIndex = 8
        Me.xx_p2quantriscr.Width = 60
        '
        'xx_p2unmis
        '
        Me.xx_p2unmis.AppearanceCell.Options.UseBackColor = True
        Me.xx_p2unmis.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p2unmis.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p2unmis.Caption = "U.M."
        Me.xx_p2unmis.Enabled = True
        Me.xx_p2unmis.FieldName = "xx_p2unmis"
        Me.xx_p2unmis.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p2unmis.Name = "xx_p2unmis"
        Me.xx_p2unmis.NTSRepositoryComboBox = Nothing
        Me.xx_p2unmis.NTSRepositoryItemCheck = Nothing
        Me.xx_p2unmis.NTSRepositoryItemMemo = Nothing
        Me.xx_p2unmis.NTSRepositoryItemText = Nothing
        Me.xx_p2unmis.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p2unmis.OptionsFilter.AllowFilter = False
        Me.xx_p2unmis.Visible = True
        Me.xx_p2unmis.VisibleIndex = 9
        Me.xx_p2unmis.Width = 60
        '
        'xx_p2colli
        '
        Me.xx_p2colli.AppearanceCell.Options.UseBackColor = True
        Me.xx_p2colli.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p2colli.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p2colli.Caption = "Colli"
        Me.xx_p2colli.Enabled = True
        Me.xx_p2colli.FieldName = "xx_p2colli"
        Me.xx_p2colli.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p2colli.Name = "xx_p2colli"
        Me.xx_p2colli.NTSRepositoryComboBox = Nothing
        Me.xx_p2colli.NTSRepositoryItemCheck = Nothing
        Me.xx_p2colli.NTSRepositoryItemMemo = Nothing
        Me.xx_p2colli.NTSRepositoryItemText = Nothing
        Me.xx_p2colli.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p2colli.OptionsFilter.AllowFilter = False
        Me.xx_p2colli.Visible = True
        Me.xx_p2colli.VisibleIndex = 10
        Me.xx_p2colli.Width = 60
        '
        'xx_p2colliriscr
        '
        Me.xx_p2colliriscr.AppearanceCell.Options.UseBackColor = True
        Me.xx_p2colliriscr.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p2colliriscr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p2colliriscr.Caption = "Colli risc"
        Me.xx_p2colliriscr.Enabled = True
        Me.xx_p2colliriscr.FieldName = "xx_p2colliriscr"
        Me.xx_p2colliriscr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p2colliriscr.Name = "xx_p2colliriscr"
        Me.xx_p2colliriscr.NTSRepositoryComboBox = Nothing
        Me.xx_p2colliriscr.NTSRepositoryItemCheck = Nothing
        Me.xx_p2colliriscr.NTSRepositoryItemMemo = Nothing
        Me.xx_p2colliriscr.NTSRepositoryItemText = Nothing
        Me.xx_p2colliriscr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p2colliriscr.OptionsFilter.AllowFilter = False
        Me.xx_p2colliriscr.Visible = True
        Me.xx_p2colliriscr.VisibleIndex = 11
        Me.xx_p2colliriscr.Width = 60
        '
        'xx_p2ubicaz
        '
        Me.xx_p2ubicaz.AppearanceCell.Options.UseBackColor = True
        Me.xx_p2ubicaz.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p2ubicaz.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p2ubicaz.Caption = "Ubic"
        Me.xx_p2ubicaz.Enabled = True
        Me.xx_p2ubicaz.FieldName = "xx_p2ubicaz"
        Me.xx_p2ubicaz.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p2ubicaz.Name = "xx_p2ubicaz"
        Me.xx_p2ubicaz.NTSRepositoryComboBox = Nothing
        Me.xx_p2ubicaz.NTSRepositoryItemCheck = Nothing
        Me.xx_p2ubicaz.NTSRepositoryItemMemo = Nothing
        Me.xx_p2ubicaz.NTSRepositoryItemText = Nothing
        Me.xx_p2ubicaz.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p2ubicaz.OptionsFilter.AllowFilter = False
        Me.xx_p2ubicaz.Visible = True
        Me.xx_p2ubicaz.VisibleIndex = 12
        Me.xx_p2ubicaz.Width = 60
        '
        'xx_p2colore
        '
        Me.xx_p2colore.AppearanceCell.Options.UseBackColor = True
        Me.xx_p2colore.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p2colore.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p2colore.Caption = "Colore"
        Me.xx_p2colore.Enabled = False
        Me.xx_p2colore.FieldName = "xx_p2colore"
        Me.xx_p2colore.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p2colore.Name = "xx_p2colore"
        Me.xx_p2colore.NTSRepositoryComboBox = Nothing
        Me.xx_p2colore.NTSRepositoryItemCheck = Nothing
        Me.xx_p2colore.NTSRepositoryItemMemo = Nothing
        Me.xx_p2colore.NTSRepositoryItemText = Nothing
        Me.xx_p2colore.OptionsColumn.AllowEdit = False
        Me.xx_p2colore.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p2colore.OptionsColumn.ReadOnly = True
        Me.xx_p2colore.OptionsFilter.AllowFilter = False
        Me.xx_p2colore.Width = 60
        '
        'grPacco1
        '
        Me.grPacco1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.grPacco1.EmbeddedNavigator.Name = ""
        Me.grPacco1.Location = New System.Drawing.Point(3, 31)
        Me.grPacco1.MainView = Me.grvPacco1
        Me.grPacco1.Name = "grPacco1"
        Me.grPacco1.Size = New System.Drawing.Size(234, 82)
        Me.grPacco1.TabIndex = 42
        Me.grPacco1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvPacco1})
        '
        'grvPacco1
        '
        Me.grvPacco1.ActiveFilterEnabled = False
        Me.grvPacco1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.xx_p1codart, Me.xx_p1descr, Me.xx_p1fase, Me.xx_p1commeca, Me.xx_p1lotto, Me.xx_p1matric, Me.xx_p1tctaglia, Me.xx_p1ump, Me.xx_p1quant, Me.xx_p1quantriscr, Me.xx_p1unmis, Me.xx_p1colli, Me.xx_p1colliriscr, Me.xx_p1ubicaz, Me.xx_p1colore})
        Me.grvPacco1.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
        Me.grvPacco1.Enabled = False
        Me.grvPacco1.GridControl = Me.grPacco1
        Me.grvPacco1.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvPacco1.MinRowHeight = 14
        Me.grvPacco1.Name = "grvPacco1"
        Me.grvPacco1.NTSAllowDelete = True
        Me.grvPacco1.NTSAllowInsert = True
        Me.grvPacco1.NTSAllowUpdate = True
        Me.grvPacco1.NTSMenuContext = Nothing
        Me.grvPacco1.OptionsBehavior.Editable = False
        Me.grvPacco1.OptionsCustomization.AllowRowSizing = True
        Me.grvPacco1.OptionsFilter.AllowFilterEditor = False
        Me.grvPacco1.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvPacco1.OptionsNavigation.UseTabKey = False
        Me.grvPacco1.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvPacco1.OptionsView.ColumnAutoWidth = False
        Me.grvPacco1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvPacco1.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvPacco1.OptionsView.ShowGroupPanel = False
        Me.grvPacco1.OptionsView.ShowIndicator = False
        Me.grvPacco1.RowHeight = 14
        '
        'xx_p1codart
        '
        Me.xx_p1codart.AppearanceCell.Options.UseBackColor = True
        Me.xx_p1codart.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p1codart.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p1codart.Caption = "Art."
        Me.xx_p1codart.Enabled = True
        Me.xx_p1codart.FieldName = "xx_p1codart"
        Me.xx_p1codart.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p1codart.Name = "xx_p1codart"
        Me.xx_p1codart.NTSRepositoryComboBox = Nothing
        Me.xx_p1codart.NTSRepositoryItemCheck = Nothing
        Me.xx_p1codart.NTSRepositoryItemMemo = Nothing
        Me.xx_p1codart.NTSRepositoryItemText = Nothing
        Me.xx_p1codart.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p1codart.OptionsFilter.AllowFilter = False
        Me.xx_p1codart.Visible = True
        Me.xx_p1codart.VisibleIndex = 0
        Me.xx_p1codart.Width = 54
        '
        'xx_p1descr
        '
        Me.xx_p1descr.AppearanceCell.Options.UseBackColor = True
        Me.xx_p1descr.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p1descr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p1descr.Caption = "Descr."
        Me.xx_p1descr.Enabled = True
        Me.xx_p1descr.FieldName = "xx_p1descr"
        Me.xx_p1descr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p1descr.Name = "xx_p1descr"
        Me.xx_p1descr.NTSRepositoryComboBox = Nothing
        Me.xx_p1descr.NTSRepositoryItemCheck = Nothing
        Me.xx_p1descr.NTSRepositoryItemMemo = Nothing
        Me.xx_p1descr.NTSRepositoryItemText = Nothing
        Me.xx_p1descr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p1descr.OptionsFilter.AllowFilter = False
        Me.xx_p1descr.Visible = True
        Me.xx_p1descr.VisibleIndex = 1
        Me.xx_p1descr.Width = 54
        '
        'xx_p1fase
        '
        Me.xx_p1fase.AppearanceCell.Options.UseBackColor = True
        Me.xx_p1fase.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p1fase.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p1fase.Caption = "Fase"
        Me.xx_p1fase.Enabled = True
        Me.xx_p1fase.FieldName = "xx_p1fase"
        Me.xx_p1fase.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p1fase.Name = "xx_p1fase"
        Me.xx_p1fase.NTSRepositoryComboBox = Nothing
        Me.xx_p1fase.NTSRepositoryItemCheck = Nothing
        Me.xx_p1fase.NTSRepositoryItemMemo = Nothing
        Me.xx_p1fase.NTSRepositoryItemText = Nothing
        Me.xx_p1fase.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p1fase.OptionsFilter.AllowFilter = False
        Me.xx_p1fase.Visible = True
        Me.xx_p1fase.VisibleIndex = 2
        Me.xx_p1fase.Width = 47
        '
        'xx_p1commeca
        '
        Me.xx_p1commeca.AppearanceCell.Options.UseBackColor = True
        Me.xx_p1commeca.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p1commeca.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p1commeca.Caption = "Comm."
        Me.xx_p1commeca.Enabled = True
        Me.xx_p1commeca.FieldName = "xx_p1commeca"
        Me.xx_p1commeca.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p1commeca.Name = "xx_p1commeca"
        Me.xx_p1commeca.NTSRepositoryComboBox = Nothing
        Me.xx_p1commeca.NTSRepositoryItemCheck = Nothing
        Me.xx_p1commeca.NTSRepositoryItemMemo = Nothing
        Me.xx_p1commeca.NTSRepositoryItemText = Nothing
        Me.xx_p1commeca.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p1commeca.OptionsFilter.AllowFilter = False
        Me.xx_p1commeca.Visible = True
        Me.xx_p1commeca.VisibleIndex = 3
        Me.xx_p1commeca.Width = 34
        '
        'xx_p1lotto
        '
        Me.xx_p1lotto.AppearanceCell.Options.UseBackColor = True
        Me.xx_p1lotto.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p1lotto.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p1lotto.Caption = "Lotto"
        Me.xx_p1lotto.Enabled = True
        Me.xx_p1lotto.FieldName = "xx_p1lotto"
        Me.xx_p1lotto.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p1lotto.Name = "xx_p1lotto"
        Me.xx_p1lotto.NTSRepositoryComboBox = Nothing
        Me.xx_p1lotto.NTSRepositoryItemCheck = Nothing
        Me.xx_p1lotto.NTSRepositoryItemMemo = Nothing
        Me.xx_p1lotto.NTSRepositoryItemText = Nothing
        Me.xx_p1lotto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p1lotto.OptionsFilter.AllowFilter = False
        Me.xx_p1lotto.Visible = True
        Me.xx_p1lotto.VisibleIndex = 4
        Me.xx_p1lotto.Width = 60
        '
        'xx_p1matric
        '
        Me.xx_p1matric.AppearanceCell.Options.UseBackColor = True
        Me.xx_p1matric.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p1matric.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p1matric.Caption = "Matric"
        Me.xx_p1matric.Enabled = True
        Me.xx_p1matric.FieldName = "xx_p1matric"
        Me.xx_p1matric.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p1matric.Name = "xx_p1matric"
        Me.xx_p1matric.NTSRepositoryComboBox = Nothing
        Me.xx_p1matric.NTSRepositoryItemCheck = Nothing
        Me.xx_p1matric.NTSRepositoryItemMemo = Nothing
        Me.xx_p1matric.NTSRepositoryItemText = Nothing
        Me.xx_p1matric.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p1matric.OptionsFilter.AllowFilter = False
        Me.xx_p1matric.Visible = True
        Me.xx_p1matric.VisibleIndex = 5
        Me.xx_p1matric.Width = 60
        '
        'xx_p1tctaglia
        '
        Me.xx_p1tctaglia.AppearanceCell.Options.UseBackColor = True
        Me.xx_p1tctaglia.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p1tctaglia.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p1tctaglia.Caption = "Taglia"
        Me.xx_p1tctaglia.Enabled = True
        Me.xx_p1tctaglia.FieldName = "xx_p1tctaglia"
        Me.xx_p1tctaglia.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p1tctaglia.Name = "xx_p1tctaglia"
        Me.xx_p1tctaglia.NTSRepositoryComboBox = Nothing
        Me.xx_p1tctaglia.NTSRepositoryItemCheck = Nothing
        Me.xx_p1tctaglia.NTSRepositoryItemMemo = Nothing
        Me.xx_p1tctaglia.NTSRepositoryItemText = Nothing
        Me.xx_p1tctaglia.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p1tctaglia.OptionsFilter.AllowFilter = False
        Me.xx_p1tctaglia.Visible = True
        Me.xx_p1tctaglia.VisibleIndex = 6
        Me.xx_p1tctaglia.Width = 60
        '
        'xx_p1ump
        '
        Me.xx_p1ump.AppearanceCell.Options.UseBackColor = True
        Me.xx_p1ump.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p1ump.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p1ump.Caption = "UMP"
        Me.xx_p1ump.Enabled = True
        Me.xx_p1ump.FieldName = "xx_p1ump"
        Me.xx_p1ump.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p1ump.Name = "xx_p1ump"
        Me.xx_p1ump.NTSRepositoryComboBox = Nothing
        Me.xx_p1ump.NTSRepositoryItemCheck = Nothing
        Me.xx_p1ump.NTSRepositoryItemMemo = Nothing
        Me.xx_p1ump.NTSRepositoryItemText = Nothing
        Me.xx_p1ump.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p1ump.OptionsFilter.AllowFilter = False
        Me.xx_p1ump.Visible = True
        Me.xx_p1ump.VisibleIndex = 7
        Me.xx_p1ump.Width = 60
        '
        'xx_p1quant
        '
        Me.xx_p1quant.AppearanceCell.Options.UseBackColor = True
        Me.xx_p1quant.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p1quant.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p1quant.Caption = "Qta"
        Me.xx_p1quant.Enabled = True
        Me.xx_p1quant.FieldName = "xx_p1quant"
        Me.xx_p1quant.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p1quant.Name = "xx_p1quant"
        Me.xx_p1quant.NTSRepositoryComboBox = Nothing
        Me.xx_p1quant.NTSRepositoryItemCheck = Nothing
        Me.xx_p1quant.NTSRepositoryItemMemo = Nothing
        Me.xx_p1quant.NTSRepositoryItemText = Nothing
        Me.xx_p1quant.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p1quant.OptionsFilter.AllowFilter = False
        Me.xx_p1quant.Visible = True
        Me.xx_p1quant.VisibleIndex = 8
        Me.xx_p1quant.Width = 60
        '
        'xx_p1quantriscr
        '
        Me.xx_p1quantriscr.AppearanceCell.Options.UseBackColor = True
        Me.xx_p1quantriscr.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p1quantriscr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p1quantriscr.Caption = "Qta risc"
        Me.xx_p1quantriscr.Enabled = True
        Me.xx_p1quantriscr.FieldName = "xx_p1quantriscr"
        Me.xx_p1quantriscr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p1quantriscr.Name = "xx_p1quantriscr"
        Me.xx_p1quantriscr.NTSRepositoryComboBox = Nothing
        Me.xx_p1quantriscr.NTSRepositoryItemCheck = Nothing
        Me.xx_p1quantriscr.NTSRepositoryItemMemo = Nothing
        Me.xx_p1quantriscr.NTSRepositoryItemText = Nothing
        Me.xx_p1quantriscr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p1quantriscr.OptionsFilter.AllowFilter = False
        Me.xx_p1quantriscr.Visible = True
        Me.xx_p1quantriscr.VisibleIndex = 9
        Me.xx_p1quantriscr.Width = 60
        '
        'xx_p1unmis
        '
        Me.xx_p1unmis.AppearanceCell.Options.UseBackColor = True
        Me.xx_p1unmis.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p1unmis.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p1unmis.Caption = "U.M."
        Me.xx_p1unmis.Enabled = True
        Me.xx_p1unmis.FieldName = "xx_p1unmis"
        Me.xx_p1unmis.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p1unmis.Name = "xx_p1unmis"
        Me.xx_p1unmis.NTSRepositoryComboBox = Nothing
        Me.xx_p1unmis.NTSRepositoryItemCheck = Nothing
        Me.xx_p1unmis.NTSRepositoryItemMemo = Nothing
        Me.xx_p1unmis.NTSRepositoryItemText = Nothing
        Me.xx_p1unmis.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p1unmis.OptionsFilter.AllowFilter = False
        Me.xx_p1unmis.Visible = True
        Me.xx_p1unmis.VisibleIndex = 10
        Me.xx_p1unmis.Width = 60
        '
        'xx_p1colli
        '
        Me.xx_p1colli.AppearanceCell.Options.UseBackColor = True
        Me.xx_p1colli.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p1colli.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p1colli.Caption = "Colli"
        Me.xx_p1colli.Enabled = True
        Me.xx_p1colli.FieldName = "xx_p1colli"
        Me.xx_p1colli.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p1colli.Name = "xx_p1colli"
        Me.xx_p1colli.NTSRepositoryComboBox = Nothing
        Me.xx_p1colli.NTSRepositoryItemCheck = Nothing
        Me.xx_p1colli.NTSRepositoryItemMemo = Nothing
        Me.xx_p1colli.NTSRepositoryItemText = Nothing
        Me.xx_p1colli.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p1colli.OptionsFilter.AllowFilter = False
        Me.xx_p1colli.Visible = True
        Me.xx_p1colli.VisibleIndex = 11
        Me.xx_p1colli.Width = 60
        '
        'xx_p1colliriscr
        '
        Me.xx_p1colliriscr.AppearanceCell.Options.UseBackColor = True
        Me.xx_p1colliriscr.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p1colliriscr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p1colliriscr.Caption = "Colli risc"
        Me.xx_p1colliriscr.Enabled = True
        Me.xx_p1colliriscr.FieldName = "xx_p1colliriscr"
        Me.xx_p1colliriscr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p1colliriscr.Name = "xx_p1colliriscr"
        Me.xx_p1colliriscr.NTSRepositoryComboBox = Nothing
        Me.xx_p1colliriscr.NTSRepositoryItemCheck = Nothing
        Me.xx_p1colliriscr.NTSRepositoryItemMemo = Nothing
        Me.xx_p1colliriscr.NTSRepositoryItemText = Nothing
        Me.xx_p1colliriscr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_p1colliriscr.OptionsFilter.AllowFilter = False
        Me.xx_p1colliriscr.Visible = True
        Me.xx_p1colliriscr.VisibleIndex = 12
        Me.xx_p1colliriscr.Width = 60
        '
        'xx_p1ubicaz
        '
        Me.xx_p1ubicaz.AppearanceCell.Options.UseBackColor = True
        Me.xx_p1ubicaz.AppearanceCell.Options.UseTextOptions = True
        Me.xx_p1ubicaz.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_p1ubicaz.Caption = "Ubic"
        Me.xx_p1ubicaz.Enabled = True
        Me.xx_p1ubicaz.FieldName = "xx_p1ubicaz"
        Me.xx_p1ubicaz.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_p1ubicaz.Name = "xx_p1ubicaz"
        Me.xx_p1ubicaz.NTSRepositoryComboBox = Nothing
        Me.xx_p1ubicaz.NTSRepositoryItemCheck = Nothing
        Me.xx_p1ubicaz.NTSRepositoryItemMemo = Nothing
        Me.xx_p1ubicaz.NTSRepositoryItemText = Nothing
        Me.xx_p1ubicaz.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]

    End Sub

End Class
