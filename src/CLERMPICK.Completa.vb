''' <summary>Suspend, delete, conclude the picking, and create the document.</summary>
Partial Public Class CLERMPICK
    Private Const strIssueCompleta As String = "Suspend, delete, conclude, and create and print the document"

    Public Overridable Function Sospendi() As Boolean
        Throw New NotImplementedException(strIssueCompleta)
    End Function
    Public Overridable Function Cancella() As Boolean
        Throw New NotImplementedException(strIssueCompleta)
    End Function
    Public Overridable Function TrovaDifferenzeQta(ByRef dttDiff As DataTable) As Boolean
        Throw New NotImplementedException(strIssueCompleta)
    End Function
    Public Overridable Function NotePrelievoSenzaFlagChiusa() As Boolean
        Throw New NotImplementedException(strIssueCompleta)
    End Function
    Public Overridable Function PaccoFittizioVuoto(ByVal dttCmb As DataTable, ByRef bVuoto As Boolean) As Boolean
        Throw New NotImplementedException(strIssueCompleta)
    End Function
    Public Overridable Sub EliminaPacchiVuoti()
        Throw New NotImplementedException(strIssueCompleta)
    End Sub
    Public Overridable Sub MonoMultiProdotto()
        Throw New NotImplementedException(strIssueCompleta)
    End Sub
    Public Overridable Function Completa(ByVal strTipoDoc As String, ByRef lAnno As Integer, ByRef strSerie As String, ByRef lNumDoc As Integer) As Boolean
        Throw New NotImplementedException(strIssueCompleta)
    End Function
    Public Overridable Function GetScorpoValuta(ByVal strTipoDoc As String, ByVal lAnno As Integer, ByVal strSerie As String, ByVal lNum As Integer,
                                                ByRef nScorpo As Integer, ByRef strScorpoValuta As String) As Boolean
        Throw New NotImplementedException(strIssueCompleta)
    End Function
    Public Overridable Sub RunQueryBeforePrint(ByVal strReport As String)
        Throw New NotImplementedException(strIssueCompleta)
    End Sub
End Class
