' Drives the packing panel of a picking form, where two grids show the contents of the two
' packages chosen in cbPacco1 and cbPacco2. Buttons can move a picking row between the packages,
' split a row, create a package or delete one, and every data change goes through oClePick before
' CaricaPacco reloads the affected grid. The shared flag bGrPacco1 is set by the grids' LostFocus
' handlers and records which grid was left last. Navigation and splitting act on that grid,
' because clicking a button takes focus away from it. Other buttons suspend or conclude the
' picking by switching panels through PannelloVisibile, and every handler sends exceptions to
' GestError.
Imports SytaVan.CLN__STD

Partial Public Class FRMRMPICK
  Inherits FRM__CHIL

#Region " Codice sui pacchi "

  '''<summary>
  ''' Sposta una riga da un pacco all'altro
  '''</summary>
  Public Overridable Sub cmdSpostaGiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpostaGiu.Click
    ' Moves the focused row of grid 1 into the package selected in cbPacco2, then reloads both
    ' grids and puts the cursors back near where they were.
    Dim dtrPickRiga As DataRow
    Dim dtt1 As New DataTable
    Dim dtt2 As New DataTable
    Dim nInd, nInd2 As Integer

    Try
      If grvPacco1.RowCount = 0 Then Exit Sub
      dtrPickRiga = grvPacco1.NTSGetCurrentDataRow
      ' Focused handles are saved before the reload, because reloading resets the grid position.
      nInd = grvPacco1.FocusedRowHandle
      nInd2 = grvPacco2.FocusedRowHandle

      ' Sposta gets the pick id, pick row, row number and destination package code; on False
      ' nothing is reloaded and the grids stay as they were.
      If Not oClePick.Sposta(NTSCInt(dtrPickRiga.Item("mp_idpick")),
                          NTSCInt(dtrPickRiga.Item("mp_rigapick")), NTSCInt(dtrPickRiga.Item("mp_riga")), cbPacco2.SelectedValue) Then Exit Sub

      ' rilegge le informazioni dal db
      CaricaPacco(1, cbPacco1.SelectedValue, dtt1)
      ' Both grids are reloaded: the source package lost a row and the target gained one.
      CaricaPacco(2, cbPacco2.SelectedValue, dtt2)
      If grvPacco1.RowCount <> 0 Then
        ' The old handle is clamped to the new row count; e.g. with 5 rows and focus on handle 4,
        ' after the move there are 4 rows, 4 is not < 4, so focus goes to handle 3.
        If nInd < grvPacco1.RowCount Then
          grvPacco1.FocusedRowHandle = nInd
        Else
          grvPacco1.FocusedRowHandle = grvPacco1.RowCount - 1
        End If
      End If
      If grvPacco2.RowCount <> 0 Then
        If nInd2 < grvPacco2.RowCount Then
          grvPacco2.FocusedRowHandle = nInd2
        Else
          grvPacco2.FocusedRowHandle = grvPacco2.RowCount - 1
        End If
      End If
      ' Commits the row states of whatever CaricaPacco put into the two tables, so reloaded rows
      ' carry no pending changes.
      dtt1.AcceptChanges()
      dtt2.AcceptChanges()

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  '''<summary>
  ''' Sposta una riga da un pacco all'altro
  '''</summary>
  Public Overridable Sub cmdSpostaSu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpostaSu.Click
    ' Mirror of cmdSpostaGiu: takes the focused row of grid 2 and moves it into the package
    ' selected in cbPacco1.
    Dim dtrPickRiga As DataRow
    Dim dtt1 As New DataTable
    Dim dtt2 As New DataTable
    Dim nInd, nInd2 As Integer

    Try
      ' The source here is grid 2, so an empty grid 2 ends the operation.
      If grvPacco2.RowCount = 0 Then Exit Sub
      dtrPickRiga = grvPacco2.NTSGetCurrentDataRow
      nInd = grvPacco1.FocusedRowHandle
      nInd2 = grvPacco2.FocusedRowHandle

      If Not oClePick.Sposta(NTSCInt(dtrPickRiga.Item("mp_idpick")),
                             NTSCInt(dtrPickRiga.Item("mp_rigapick")), NTSCInt(dtrPickRiga.Item("mp_riga")), cbPacco1.SelectedValue) Then Exit Sub

      ' rilegge le informazioni dal db
      CaricaPacco(1, cbPacco1.SelectedValue, dtt1)
      CaricaPacco(2, cbPacco2.SelectedValue, dtt2)
      ' Same clamping as in cmdSpostaGiu, applied to both saved handles.
      If grvPacco2.RowCount <> 0 Then
        If nInd2 < grvPacco2.RowCount Then
          grvPacco2.FocusedRowHandle = nInd2
        Else
          grvPacco2.FocusedRowHandle = grvPacco2.RowCount - 1
        End If
      End If
      If grvPacco1.RowCount <> 0 Then
        If nInd < grvPacco1.RowCount Then
          grvPacco1.FocusedRowHandle = nInd
        Else
          grvPacco1.FocusedRowHandle = grvPacco1.RowCount - 1
        End If
      End If
      dtt1.AcceptChanges()
      dtt2.AcceptChanges()

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  '''<summary>
  '''  Cambi l'articolo attivo nella prima griglia
  '''</summary>
  Public Overridable Sub cbPacco1_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPacco1.SelectedValueChanged
    ' Reloads grid 1 for the newly chosen package and re-evaluates whether grid 2 stays usable.
    Dim dtt As New DataTable

    Try
      ' carica la tabella dei pacchi del primo pacco
      CaricaPacco(1, cbPacco1.SelectedValue, dtt)
      ' With the same package in both combos grid 2 is disabled; cmdSpezzaPac then works on grid
      ' 1, and cmdCancPac refuses to run.
      If cbPacco1.SelectedValue = cbPacco2.SelectedValue Then
        grPacco2.Enabled = False
      Else
        grPacco2.Enabled = True
      End If

      dtt.AcceptChanges()

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  '''<summary>
  '''  Cambi l'articolo attivo nella seconda griglia
  '''</summary>
  Public Overridable Sub cbPacco2_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPacco2.SelectedValueChanged
    ' Same as the cbPacco1 handler, but reloads grid 2.
    Dim dtt As New DataTable

    Try
      ' carica la tabella dei pacchi del secondo pacco
      CaricaPacco(2, cbPacco2.SelectedValue, dtt)
      If cbPacco1.SelectedValue = cbPacco2.SelectedValue Then
        grPacco2.Enabled = False
      Else
        grPacco2.Enabled = True
      End If

      dtt.AcceptChanges()

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  '''<summary>
  '''  Crea un nuovo pacco
  '''</summary>
  Public Overridable Sub cmdCreaPacco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreaPacco.Click
    ' CreaNuovoPacco is expected to fill sNewUdC with the new package code; if it returns False,
    ' no combo row is added.
    Dim sNewUdC As String = ""

    Try
      If Not oClePick.CreaNuovoPacco(sNewUdC) Then Exit Sub

      ' The new package is appended to both combo tables: cod holds the full code and val holds
      ' ".." plus its last three characters, e.g. code "PK00123" gives "..123". A code shorter
      ' than three characters makes Substring throw, and the Catch handles it.
      dttCmb.Rows.Add()
      dttCmb.Rows(dttCmb.Rows.Count - 1).Item("cod") = sNewUdC
      dttCmb.Rows(dttCmb.Rows.Count - 1).Item("val") = ".." & sNewUdC.Substring(sNewUdC.Length - 3, 3)
      dttCmbNoDescr.Rows.Add()
      dttCmbNoDescr.Rows(dttCmbNoDescr.Rows.Count - 1).Item("cod") = sNewUdC
      dttCmbNoDescr.Rows(dttCmbNoDescr.Rows.Count - 1).Item("val") = ".." & sNewUdC.Substring(sNewUdC.Length - 3, 3)

      ' Selects the new package as destination; this relies on cbPacco2's item order matching
      ' dttCmb, so the last row's index is the new package.
      cbPacco2.SelectedIndex = dttCmb.Rows.Count - 1

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  '''<summary>
  '''  Pannello per movimentare i pacchi 
  '''</summary>
  Public Overridable Sub cmdMoviPac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoviPac.Click
    ' Swaps the package button menu for the movement panel; cmdIndMovPac does the reverse.
    Try
      ' sposta il pannello dei movimenti pacco in primo piano e lo abilita
      pnMoviPacco.BringToFront()
      pnMoviPacco.Enabled = True
      pnMoviPacco.Visible = True

      ' disabilita il pannello dei bottoni pacco
      pnMenuPacco.Enabled = False
      pnMenuPacco.Visible = False

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  '''<summary>
  '''  Scinde un pacco in 2
  '''</summary>
  Public Overridable Sub cmdSpezzaPac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpezzaPac.Click
    Dim dtrPickRiga As DataRow
    Dim dtt As New DataTable
    Dim sPrefisso, sQuant As String

    Try
      ' Grid 1 is used when it was focused last or when grid 2 is disabled because both combos
      ' show the same package; sPrefisso picks the matching quantity column (xx_p1quant or
      ' xx_p2quant).
      If bGrPacco1 Or Not grPacco2.Enabled Then
        If grvPacco1.RowCount = 0 Then
          Exit Sub
        End If
        dtrPickRiga = grvPacco1.NTSGetCurrentDataRow
        sPrefisso = "xx_p1"
      Else
        If grvPacco2.RowCount = 0 Then
          Exit Sub
        End If
        dtrPickRiga = grvPacco2.NTSGetCurrentDataRow
        sPrefisso = "xx_p2"
      End If

      ' chiede la quantità da inserire truncando sull'originale
      sQuant = oApp.InputBoxNew(oApp.Tr(Me, 128846890975882926, "Quantità da assegnare alla nuova riga (deve essere minore di |" & NTSCStr(dtrPickRiga.Item(sPrefisso & "quant")) & "|)"), "N", False)
      If sQuant.Trim = "" Then Exit Sub
      ' A typed dot becomes a comma, so "2.5" is handled as "2,5" by IsNumeric and NTSCDec.
      sQuant = sQuant.Replace(".", ",")   ' sostituisce eventuali caratteri '.' con ','
      ' Non-numeric input, zero and negative values are rejected.
      If Not IsNumeric(sQuant) Or (NTSCDec(sQuant) <= 0) Then
        oApp.MsgBoxErr(oApp.Tr(Me, 128846890988070504, "Non è stato inserito un numero valido"))
        Exit Sub
      End If
      ' The new quantity must be strictly smaller than the current one: with a current quantity of
      ' 10, 10 is rejected and 9.5 passes.
      If NTSCDec(sQuant) >= NTSCDec(dtrPickRiga.Item(sPrefisso & "quant")) Then
        oApp.MsgBoxErr(oApp.Tr(Me, 128846891002601847, "La quantità specificata è superiore o uguale a quella attualmente riscontrata"))
        Exit Sub
      End If

      ' The same grid choice is made again; SpezzaPacc gets the row, the quantity and the grid
      ' number. Only that grid is reloaded, because the split stays inside one package.
      If bGrPacco1 Or Not grPacco2.Enabled Then
        If Not oClePick.SpezzaPacc(dtrPickRiga, NTSCDec(sQuant), 1) Then Exit Sub
        CaricaPacco(1, cbPacco1.SelectedValue, dtt)
      Else
        If Not oClePick.SpezzaPacc(dtrPickRiga, NTSCDec(sQuant), 2) Then Exit Sub
        CaricaPacco(2, cbPacco2.SelectedValue, dtt)
      End If

      dtt.AcceptChanges()

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  '''<summary>
  '''  Cancella il pacco selezionato
  '''</summary>
  Public Overridable Sub cmdCancPac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancPac.Click
    ' Deletes the package in cbPacco1 after moving all of its rows into the package in cbPacco2.
    Dim dtrPickRiga As DataRow = Nothing
    Dim dtt1 As New DataTable
    Dim dtt2 As New DataTable
    Dim nInd As Integer
    Dim sUdC As String = ""

    Try
      ' Identical packages are refused, since the rows would be moved into the very package being
      ' deleted.
      If cbPacco1.SelectedValue = cbPacco2.SelectedValue Then
        oApp.MsgBoxInfo(oApp.Tr(Me, 128848025072492872, "Il pacco da cancellare e quello di destinazione degli articoli non devono coincidere." & vbCrLf &
                                  "Cambiare uno dei 2 pacchi selezionati."))
        Exit Sub
      End If

      ' Default answer is No. Rows are moved one by one from grid 1; if any Sposta fails, the sub
      ' exits, rows already moved stay moved and the package is not deleted.
      If oApp.MsgBoxInfoYesNo_DefNo(oApp.Tr(Me, 128846848425651322, "Vuoi cancellare il pacco |" & NTSCStr(cbPacco1.SelectedItem) &
                                            "| e spostare il suo contenuto nel pacco |" & NTSCStr(cbPacco2.SelectedItem) & "|?")) = DialogResult.Yes Then
        ' scorre tutta quella sulla sinistra
        For nInd = 0 To grvPacco1.RowCount - 1
          ' legge al riga focalizzata
          dtrPickRiga = grvPacco1.GetDataRow(nInd)
          ' sposta la riga
          If Not oClePick.Sposta(NTSCInt(dtrPickRiga.Item("mp_idpick")),
                                 NTSCInt(dtrPickRiga.Item("mp_rigapick")), NTSCInt(dtrPickRiga.Item("mp_riga")), cbPacco2.SelectedValue) Then Exit Sub
        Next

        ' elimina il pacco selezionato
        If Not oClePick.EliminaPacco(NTSCStr(cbPacco1.SelectedValue)) Then Exit Sub

        ' rilegge tabella dei pacchi per aggiornare la tabella delle combo
        If Not oClePick.ApriUdC(NTSCInt(oClePick.dsShared.Tables("TESTPIC").Rows(0).Item("tp_idpick")), dttCmb) Then Exit Sub
        ' ApriUdC rebuilds dttCmb for the pick id in the first TESTPIC row. CaricaCombo rebinds
        ' both combos and loses the selection, so the destination code is saved and restored
        ' around it.
        sUdC = cbPacco2.SelectedValue    ' memorizza il padre
        CaricaCombo(False)   ' carica entrambe le combo con la nuova tabella
        cbPacco2.SelectedValue = sUdC        ' ripristina il padre deselezionato a seguito dell'eliminazione del pacco

        ' carica la tabella dei pacchi del primo pacco
        CaricaPacco(1, cbPacco1.SelectedValue, dtt1)
        ' Both grids are reloaded after the combos are rebuilt, since cbPacco1 now points to a
        ' different package.
        CaricaPacco(2, cbPacco2.SelectedValue, dtt2)

        dtt1.AcceptChanges()
        dtt2.AcceptChanges()
      End If

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  '''<summary>
  '''  Toglie il pannello dei movimenti pacco
  '''</summary>
  Public Overridable Sub cmdIndMovPac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIndMovPac.Click
    ' Hides the movement panel and brings back the package button menu.
    Try
      ' disabilita il pannello dei movimenti pacco 
      pnMoviPacco.Enabled = False
      pnMoviPacco.Visible = False

      ' abilita il pannello dei bottoni pacco
      pnMenuPacco.Enabled = True
      pnMenuPacco.Visible = True

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  '''<summary>
  '''  Sposta riga su del pacco
  '''</summary>
  Public Overridable Sub cmdSuPacco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSuPacco.Click
    ' Moves the cursor up one row in whichever grid bGrPacco1 marks as focused last.
    Try
      If bGrPacco1 Then
        grvPacco1.MovePrev()
      Else
        grvPacco2.MovePrev()
      End If

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  '''<summary>
  '''  Sposta riga giù del pacco
  '''</summary>
  Public Overridable Sub cmdGiuPacco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGiuPacco.Click
    ' Same as cmdSuPacco, moving one row down.
    Try
      If bGrPacco1 Then
        grvPacco1.MoveNext()
      Else
        grvPacco2.MoveNext()
      End If

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  '''<summary>
  '''  Sposta colonna sulla sinistra del pacco
  '''</summary>
  Public Overridable Sub cmdSxPacco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSxPacco.Click
    ' Column navigation uses the same bGrPacco1 choice as the row buttons.
    Try
      If bGrPacco1 Then
        grvPacco1.NTSMovePreviousColunn()
      Else
        grvPacco2.NTSMovePreviousColunn()
      End If

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  '''<summary>
  '''  Sposta colonna sulla destra del pacco
  '''</summary>
  Public Overridable Sub cmdDxPacco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDxPacco.Click
    ' Same as cmdSxPacco, moving one column to the right.
    Try
      If bGrPacco1 Then
        grvPacco1.NTSMoveNextColunn()
      Else
        grvPacco2.NTSMoveNextColunn()
      End If

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  '''<summary>
  '''  Perso il focus sulla griglia 2
  '''</summary>
  Public Overridable Sub grvPacco2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grvPacco2.LostFocus
    ' LostFocus, not GotFocus, sets the flag: by the time a button's Click runs, the grid has
    ' already lost focus to it.
    Try
      bGrPacco1 = False

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  '''<summary>
  '''  Perso il focus sulla griglia 1
  '''</summary>
  Public Overridable Sub grvPacco1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grvPacco1.LostFocus
    ' Marks grid 1 as the one left last.
    Try
      bGrPacco1 = True

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  '''<summary>
  '''  Entrata focus sulla griglia 1
  '''</summary>
  Public Overridable Sub grvPacco1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grvPacco1.GotFocus
    Try
      ' Highlights the label of the grid that has focus and clears the other label.
      lbPacco2.BackColor = Color.Transparent
      lbPacco1.BackColor = Color.LightGoldenrodYellow

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  '''<summary>
  '''  Entrata focus sulla griglia 2
  '''</summary>
  Public Overridable Sub grvPacco2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grvPacco2.GotFocus
    Try
      ' Same highlighting as grvPacco1_GotFocus, for grid 2.
      lbPacco2.BackColor = Color.LightGoldenrodYellow
      lbPacco1.BackColor = Color.Transparent

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ''' <summary>
  ''' Pulsante opzioni
  ''' </summary>
  Public Overridable Sub cmdOpz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpz.Click
    Try
      ' Switches to the options panel.
      PannelloVisibile("opzi")

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ''' <summary>
  ''' Pulsante sospendi
  ''' </summary>
  Public Overridable Sub cmdSospendi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSospendi.Click
    Try
      ' Default answer is No. Sospendi must succeed before anything else runs; on failure the user
      ' gets an error and a sound and stays on the current panel.
      If oApp.MsgBoxInfoYesNo_DefNo(oApp.Tr(Me, 128826355832031250, "Sei sicuro di voler sospendere l'operazione?")) = Windows.Forms.DialogResult.No Then
        Exit Sub
      End If

      If Not oClePick.Sospendi() Then
        oApp.MsgBoxErr(oApp.Tr(Me, 128834845747398450, "Errore in fase di salvataggio dei dati." & vbCrLf & "Impossibile continuare"))
        SuonoErrore()
        Exit Sub
      End If

      ' cancella i pacchi vuoti
      oClePick.EliminaPacchiVuoti()

      ' mono o multi prodotto?
      oClePick.MonoMultiProdotto()

      ' esce dalla compilazione
      PannelloVisibile("iniz")

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ''' <summary>
  ''' Pulsante concludi
  ''' </summary>
  Public Overridable Sub cmdConcludi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConcludi.Click
    ' TrovaDifferenzeQta fills dttDiff with the quantity differences; on False the panel is not
    ' shown.
    Dim dttDiff As New DataTable
    Dim dtrDiff() As DataRow
    Dim bs As New BindingSource

    Try
      ' legge le differenze nelle quantità prelevate
      If Not oClePick.TrovaDifferenzeQta(dttDiff) Then Exit Sub

      ' carica la griglia
      bs.DataSource = dttDiff
      grDiff.DataSource = bs
      ' The optional detail columns are hidden first, then each is shown only if some row has a
      ' value. Numeric columns are compared with 0, and text columns with both "" and a single
      ' space. E.g. if every xx_dlotto is " ", the lot column stays hidden.
      xx_dcommeca.Visible = False
      xx_dlotto.Visible = False
      xx_dmatric.Visible = False
      xx_dfase.Visible = False
      xx_dtctaglia.Visible = False
      dtrDiff = dttDiff.Select("xx_dcommeca <> 0")
      If dtrDiff.Length <> 0 Then xx_dcommeca.Visible = True
      dtrDiff = dttDiff.Select("xx_dlotto <> '' AND xx_dlotto <> ' '")
      If dtrDiff.Length <> 0 Then xx_dlotto.Visible = True
      dtrDiff = dttDiff.Select("xx_dtctaglia <> '' AND xx_dtctaglia <> ' '")
      If dtrDiff.Length <> 0 Then xx_dtctaglia.Visible = True
      dtrDiff = dttDiff.Select("xx_dmatric <> '' AND xx_dmatric <> ' '")
      If dtrDiff.Length <> 0 Then xx_dmatric.Visible = True
      dtrDiff = dttDiff.Select("xx_dfase <> 0")
      If dtrDiff.Length <> 0 Then xx_dfase.Visible = True
      ' Columns are auto-sized only when ckBestFit is checked; then the differences panel is
      ' shown.
      If ckBestFit.Checked Then grvDiff.BestFitColumns()

      ' mostra il pannello
      PannelloVisibile("diff")

    Catch ex As Exception
      Dim sErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

    End Try
  End Sub

#End Region

End Class
