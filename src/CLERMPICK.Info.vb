''' <summary>Info panel (stock, barcodes), document details (Estremi), article labels and new barcodes.</summary>
Partial Public Class CLERMPICK
    Private Const strIssueInfo As String = "Info, document details (Estremi), article labels, new barcodes"

    Public Overridable Function TrovaEsistArt(ByVal dtr As DataRow, ByRef dtt As DataTable) As Boolean
        Throw New NotImplementedException(strIssueInfo)
    End Function
    Public Overridable Function TrovaEsistUbic(ByVal dtr As DataRow, ByRef dtt As DataTable) As Boolean
        Throw New NotImplementedException(strIssueInfo)
    End Function
    Public Overridable Function TrovaBC(ByVal strCodart As String, ByRef dtt As DataTable) As Boolean
        Throw New NotImplementedException(strIssueInfo)
    End Function
    Public Overridable Function ComponiComboEstremi(ByVal lIdPick As Integer, ByRef dttEstr As DataTable) As Boolean
        Throw New NotImplementedException(strIssueInfo)
    End Function
    Public Overridable Function Estremi(ByVal lIdPick As Integer, ByVal lRigaPick As Integer, ByRef strEstremi As String, ByRef dttEstremi As DataTable) As Boolean
        Throw New NotImplementedException(strIssueInfo)
    End Function
    Public Overridable Function InserisciTTSTCO_Articolo(ByVal lInstId As Integer, ByVal nCopie As Integer, ByVal dtr As DataRow) As Boolean
        Throw New NotImplementedException(strIssueInfo)
    End Function
    Public Overridable Function MemorizzaBC(ByVal strBarcode As String, ByVal strCodart As String, ByVal strUnmis As String, ByVal nFase As Integer,
                                           ByVal strTaglia As String) As Boolean
        Throw New NotImplementedException(strIssueInfo)
    End Function
End Class
