' Stands in for the maker's entity base class (here CLE__BASE) with its RemoteEvent, by which an entity
' tells the form about an error or a notice, and for the event's arguments NTSEventArgs.

Public Class CLE__BASE
    ''' <summary>Raised by the entity; the form hands it to FRM__CHIL.GestisciEventiEntity.</summary>
    Public Event RemoteEvent(ByVal sender As Object, ByRef e As NTSEventArgs)

    Public oApp As CLE__APP
    Public strDittaCorrente As String = ""

    ''' <summary>Binds the entity to the application; the company is the application's until PassaDitta.</summary>
    Public Overridable Function Init(ByRef App As CLE__APP, ByRef oScriptEngine As Object, ByRef oCleLbmenu As Object,
                                     ByVal strTabella As String, ByVal bRemoting As Boolean, ByVal strRemoteServer As String,
                                     ByVal strRemotePort As String) As Boolean
        oApp = App
        strDittaCorrente = App.Ditta
        Return True
    End Function

    Protected Sub ThrowRemoteEvent(ByVal e As NTSEventArgs)
        RaiseEvent RemoteEvent(Me, e)
    End Sub
End Class

''' <summary>An entity's event: TipoEvento "E" error, "I" information; Message the text to show.</summary>
Public Class NTSEventArgs
    Inherits EventArgs

    Public Property TipoEvento As String
    Public Property Message As String

    Public Sub New(ByVal strTipoEvento As String, ByVal strMessaggio As String)
        TipoEvento = strTipoEvento
        Message = strMessaggio
    End Sub
End Class
