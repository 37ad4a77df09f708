Public Class NTSButton
    Inherits Button
End Class
Public Class NTSLabel
    Inherits Label
End Class
Public Class NTSPanel
    Inherits Panel
End Class
Public Class NTSTextBoxNum
    Inherits TextBox
End Class
Public Class NTSTextBoxStr
    Inherits TextBox
End Class
Public Class NTSComboBox
    Inherits ComboBox
End Class
Public Class NTSCheckBox
    Inherits CheckBox
End Class
Public Class NTSGroupBox
    Inherits GroupBox
End Class
Public Class NTSGrid
    Inherits DevExpress.XtraGrid.GridControl
End Class
Public Class NTSGridView
    Inherits DevExpress.XtraGrid.Views.Grid.GridView
    Public Event NTSFocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs)
    Public Event GotFocus As EventHandler
    Public Event LostFocus As EventHandler
End Class
Public Class NTSGridColumn
    Inherits DevExpress.XtraGrid.Columns.GridColumn
End Class
Public Class FRM__CHIL
    Inherits Form
    Public Event ActivatedFirst As EventHandler
End Class
Public Class CLE__MENU
End Class
Public Class CLE__CLDP
End Class
Public Class CLE__EVNT
End Class
Public Class CLE__APP
End Class
Public Class CLN__STD
End Class
Namespace Global.DevExpress.XtraGrid
    Public Class GridControl
        Inherits UserControl
    End Class
    Namespace Columns
        Public Class GridColumn
        End Class
    End Namespace
    Namespace Views.Base
        Public Class BaseView
        End Class
        Public Class FocusedRowChangedEventArgs
            Inherits EventArgs
        End Class
    End Namespace
    Namespace Views.Grid
        Public Class GridView
            Inherits Views.Base.BaseView
        End Class
    End Namespace
End Namespace
