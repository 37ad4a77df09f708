''' <summary>Checking rows by scanning (riscontro), editing and splitting rows.</summary>
Partial Public Class CLERMPICK
    Private Const strIssueRiscontro As String = "Check rows by scanning (riscontro), edit and split rows"

    Public Overridable Function VerificaArticolo(ByVal strCodice As String, ByVal lMagaz As Integer, ByRef bUdC As Boolean, ByVal dtrDati As DataRow,
                                                 ByRef dttFasi As DataTable, ByRef nFase As Integer, ByRef dttTagl As DataTable) As Boolean
        Throw New NotImplementedException(strIssueRiscontro)
    End Function
    Public Overridable Sub BloccaUdC(ByVal strUdC As String)
        Throw New NotImplementedException(strIssueRiscontro)
    End Sub
    Public Overridable Function VerificaLotto(ByVal strLotto As String, ByVal strCodart As String, ByRef lLotto As Integer) As Boolean
        Throw New NotImplementedException(strIssueRiscontro)
    End Function
    Public Overridable Function VerificaLottoInGriglia(ByVal dttDati As DataTable, ByVal lLotto As Integer) As Boolean
        Throw New NotImplementedException(strIssueRiscontro)
    End Function
    Public Overridable Function VerificaMatricolaInGriglia(ByVal dttDati As DataTable) As Boolean
        Throw New NotImplementedException(strIssueRiscontro)
    End Function
    Public Overridable Function TrascoUbicaz(ByRef strUbic As String, ByVal lMagaz As Integer) As Boolean
        Throw New NotImplementedException(strIssueRiscontro)
    End Function
    Public Overridable Function VerificaUbicazioneInGriglia(ByVal strUbic As String, ByVal dttDati As DataTable, ByRef dtrSelected As DataRow,
                                                            ByVal dtrCorrente As DataRow) As Boolean
        Throw New NotImplementedException(strIssueRiscontro)
    End Function
    Public Overridable Sub UbicazioneConsigliata(ByVal lMagaz As Integer, ByVal dtrDati As DataRow, ByRef strUbicConsigliata As String)
        Throw New NotImplementedException(strIssueRiscontro)
    End Sub
    Public Overridable Sub DaDatiAPick(ByVal dtrSelected As DataRow, ByVal strPacco As String, ByVal lMagaz As Integer, ByVal dttDati As DataTable)
        Throw New NotImplementedException(strIssueRiscontro)
    End Sub
    Public Overridable Function VerificoQtaCorretta(ByVal strPacco As String, ByVal strQta As String, ByVal dtr As DataRow) As Boolean
        Throw New NotImplementedException(strIssueRiscontro)
    End Function
    Public Overridable Function Spezza(ByVal dtr As DataRow, ByVal dQta As Decimal, ByVal strFiltro As String, ByVal strPacco As String,
                                       ByRef dsPick As DataSet) As Boolean
        Throw New NotImplementedException(strIssueRiscontro)
    End Function
End Class
