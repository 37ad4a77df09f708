' Stands in for the maker's base class of child forms FRM__CHIL: the ActivatedFirst event, the objects
' the menu hands a form (oApp, oMenu, DittaCorrente), the device queries (IsBis, IsPalmare), the
' control helpers the form calls on itself, Enter as Tab, and GestisciEventiEntity, which shows what an
' entity reports through RemoteEvent.
Imports System.Reflection

Public Class FRM__CHIL
    Inherits Form

    ''' <summary>Raised once, the first time the form is activated or shown.</summary>
    Public Event ActivatedFirst As EventHandler

    Public oApp As CLE__APP
    Public oMenu As CLE__MENU
    Public DittaCorrente As String = ""

    'script engine of the form: an object whose methods are named after the events (none by default)
    Public NTSScript As Object = Nothing

    'remoting of the entity (never in this stand-in, see CLE__MENU.Remoting)
    Public bRemoting As Boolean = False
    Public strRemoteServer As String = ""
    Public strRemotePort As String = ""

    'scale of fonts on small screens, and touch mode
    Public dMoltiplicatoreInterfaccia As Decimal = 1D
    Public bTouchModeManual As Boolean = False

    'document type the control management works for
    Public GctlTipoDoc As String = ""

    'appearance of the form and of its two message pop-ups, as the designer sets them
    Public ReadOnly Appearance As New DevExpress.Utils.AppearanceObject
    Public ReadOnly frmPopup As New FRM__POPUP
    Public ReadOnly frmAuto As New FRM__POPUP

    Private bAttivata As Boolean = False
    Private bEnterComeTab As Boolean = True

    Public Sub New()
        'the form sees every key first (its KeyDown passes keys on to the entry fields)
        KeyPreview = True
    End Sub

#Region "ActivatedFirst"
    Protected Overrides Sub OnActivated(ByVal e As EventArgs)
        MyBase.OnActivated(e)
        AttivataPrimaVolta()
    End Sub

    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        MyBase.OnShown(e)
        AttivataPrimaVolta()
    End Sub

    Private Sub AttivataPrimaVolta()
        If bAttivata Then Return
        bAttivata = True
        RaiseEvent ActivatedFirst(Me, EventArgs.Empty)
    End Sub
#End Region

#Region "Device"
    ''' <summary>True in the build for tablets and smartphones; this is the desktop build.</summary>
    Public Overridable Function IsBis() As Boolean
        Return False
    End Function

    ''' <summary>True on a hand-held terminal; this is the desktop build.</summary>
    Public Overridable ReadOnly Property IsPalmare As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>Scales the font of the control and of every control in it by dMoltiplicatoreInterfaccia.</summary>
    Public Overridable Sub AdeguaFontSmartphone(ByVal ctrl As Control)
        'inner controls first: they still inherit the unscaled font of their container
        For Each c As Control In ctrl.Controls
            AdeguaFontSmartphone(c)
        Next
        ctrl.Font = New Font(ctrl.Font.FontFamily, ctrl.Font.Size * CSng(dMoltiplicatoreInterfaccia), ctrl.Font.Style)
    End Sub
#End Region

#Region "Keys"
    ''' <summary>Enter no longer moves to the next control.</summary>
    Public Sub NTSDisableEnterComeTab()
        bEnterComeTab = False
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        If bEnterComeTab AndAlso Not e.Handled AndAlso e.KeyCode = Keys.Return AndAlso e.Modifiers = Keys.None Then
            SelectNextControl(ActiveControl, True, True, True, True)
            e.Handled = True
        End If
    End Sub
#End Region

#Region "Controls"
    ''' <summary>Holds the layout of ctrl while the controls are set up (bFine False) and lays it out again (bFine True).</summary>
    Public Sub InitControlsBeginEndInit(ByVal ctrl As Control, ByVal bFine As Boolean)
        If bFine Then
            ctrl.ResumeLayout(True)
        Else
            ctrl.SuspendLayout()
        End If
    End Sub

    ''' <summary>Validates the control that has the focus, so what is typed in it reaches its data.</summary>
    Public Sub ValidaLastControl()
        Validate()
    End Sub

    ''' <summary>On closing, Mono validates every child control; the framework validates only the focused one.</summary>
    Public Overrides Function ValidateChildren(ByVal validationConstraints As ValidationConstraints) As Boolean
        Return Validate()
    End Function

    ''' <summary>Shows and enables the control (bAbilita True) or hides and disables it.</summary>
    Public Overridable Sub GctlSetVisEnab(ByVal ctrl As Control, ByVal bAbilita As Boolean)
        ctrl.Visible = bAbilita
        ctrl.Enabled = bAbilita
    End Sub

    ''' <summary>Applies the user's role rules to the controls; this stand-in has no roles.</summary>
    Public Overridable Sub GctlSetRoules()
    End Sub

    ''' <summary>Fills the controls with the user's default values; this stand-in keeps none.</summary>
    Public Overridable Sub GctlApplicaDefaultValue(ByVal bSoloVuoti As Boolean)
    End Sub

    ''' <summary>Runs the script's method named strEvento with (oForm, oParam); Nothing without a script or such a method.</summary>
    Public Function NTSScriptExec(ByVal strEvento As String, ByVal oForm As Object, ByVal oParam As Object) As Object
        If NTSScript Is Nothing Then Return Nothing
        Dim mi As MethodInfo = NTSScript.GetType.GetMethod(strEvento)
        If mi Is Nothing Then Return Nothing
        Return mi.Invoke(NTSScript, New Object() {oForm, oParam})
    End Function
#End Region

    ''' <summary>Shows what an entity reports: errors ("E") with MsgBoxErr, the rest with MsgBoxInfo.</summary>
    Public Overridable Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As NTSEventArgs)
        If e.TipoEvento = "E" Then
            oApp.MsgBoxErr(e.Message)
        Else
            oApp.MsgBoxInfo(e.Message)
        End If
    End Sub
End Class

''' <summary>A message pop-up of the form: its appearance and place (no pop-up is shown by the picking form).</summary>
Public Class FRM__POPUP
    Public ReadOnly Appearance As New DevExpress.Utils.AppearanceObject
    Public Location As Point
End Class
