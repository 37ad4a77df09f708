''' <summary>Packages: the two package views, move, split, delete, describe, print.</summary>
Partial Public Class CLERMPICK
    Private Const strIssuePacchi As String = "Packages: two package views, move, create, split, delete, describe, print"

    Public Overridable Function CaricaPacco(ByVal lNum As Integer, ByVal strPacco As String, ByRef dttPacco As DataTable) As Boolean
        Throw New NotImplementedException(strIssuePacchi)
    End Function
    Public Overridable Function Sposta(ByVal lIdPick As Integer, ByVal lRigaPick As Integer, ByVal lRiga As Integer, ByVal strPaccoDest As String) As Boolean
        Throw New NotImplementedException(strIssuePacchi)
    End Function
    Public Overridable Function SpezzaPacc(ByVal dtr As DataRow, ByVal dQta As Decimal, ByVal nGriglia As Integer) As Boolean
        Throw New NotImplementedException(strIssuePacchi)
    End Function
    Public Overridable Function EliminaPacco(ByVal strPacco As String) As Boolean
        Throw New NotImplementedException(strIssuePacchi)
    End Function
    Public Overridable Sub CaricaDescrNumeroUdC(ByVal strUdC As String, ByRef dtt As DataTable)
        Throw New NotImplementedException(strIssuePacchi)
    End Sub
    Public Overridable Sub AggiornaDescrUdC(ByVal strUdC As String, ByVal strDescr As String)
        Throw New NotImplementedException(strIssuePacchi)
    End Sub
    Public Overridable Sub AggiornaNumeroUdC(ByVal strUdC As String, ByVal nNumero As Integer)
        Throw New NotImplementedException(strIssuePacchi)
    End Sub
    Public Overridable Function InserisciTTSTCO_Sovraccollo(ByVal lInstId As Integer, ByVal bSoloPacco As Boolean, ByVal strPacco As String) As Boolean
        Throw New NotImplementedException(strIssuePacchi)
    End Function
    Public Overridable Function InserisciTTMOVPAC_Packing(ByVal lInstId As Integer, ByVal bSoloPacco As Boolean, ByVal strPacco As String) As Boolean
        Throw New NotImplementedException(strIssuePacchi)
    End Function
End Class
