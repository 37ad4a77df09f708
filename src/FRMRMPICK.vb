Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports System.ComponentModel
Imports System.Math
Imports System.Data.SqlTypes

Partial Public Class FRMRMPICK
    Inherits FRM__CHIL

#Region " Windows Form Designer generated code "
    'Variabili determinazione modalita' di picking
    Public oClePick As CLERMPICK
    ''' <summary>
    ''' The field is Public and not WithEvents, so events of this object can only be caught with
    ''' AddHandler, never with Handles.
    ''' </summary>
    Public oCallParams As CLE__CLDP

    'Dati per combo
    ''' <summary>
    ''' This is Nothing until a row is chosen, so check it before reading any column.
    ''' </summary>
    Public dtrSelected As DataRow
    ''' <summary>
    ''' Int32 is a value type, so this reads 0, not Nothing, before the first assignment.
    ''' </summary>
    Public lMaga As Int32
    Public dsPick As DataSet
    'strumento attivo
    'tipo di schermo verticale/orizzonatle
    'variabili di impostazione globali
    ''' <summary>
    ''' Both start at 0, so a check that relies on the maximum exceeding the minimum only holds once
    ''' both have been assigned.
    ''' </summary>
    Public lMaxHeightGrv, lMinHeightGrv As Integer
#End Region
#Region "Variabili designer"
    ''' <summary>
    ''' The field is Private and not WithEvents, so only code inside this class can reach it and no
    ''' Handles clause can bind to it.
    ''' </summary>
    Private components As System.ComponentModel.IComponent
    ''' <summary>
    ''' Dim at class level declares Private fields. These are plain Integers, not controls, so they
    ''' start at 0 and take no part in event wiring even though they sit among the designer fields.
    ''' </summary>
    Dim Moduli_P, ModuliExt_P, ModuliSup_P, ModuliSupExt_P, ModuliPtn_P As Integer
    ''' <summary>
    ''' This field is Private like the other Moduli fields but declared apart from them, and it also
    ''' starts at 0.
    ''' </summary>
    Dim ModuliPtnExt_P As Integer
#End Region
End Class
