' Builds, saves, lists and exports statistical guest modules for one day, using check-in and
' check-out rows in tblAlloggiatiCheck and the module rows in tblAlloggiatiSchedeIstat. visualizza
' opens the form, and toolbar buttons dispatch on their Tag to reload, create, load or export a
' module. Changing dtPeriodo recomputes the day's counters and the next free progressive, and
' entering the third tab rebuilds the per-province and per-state presence lists. Most queries
' share the module-level recordset rs, which bRsEOF or apriConnessione open and chiudiConnessione
' releases, so each reader finishes with rs before the next query opens it.
Imports fgen

Public Class frmIstat

    Private Sub frmIstat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        impostaSfondo(Me)
    End Sub


    ''' <summary>
    ''' Exports the focused saved module. Its date and progressive are loaded back into the form,
    ''' and the counters and presence lists are recomputed from tblAlloggiatiCheck rather than read
    ''' from the stored arrivati and partiti. The header object is then filled from the text boxes,
    ''' and EsportaIstat gets the template, the new file name, both list views and the four label
    ''' totals.
    ''' </summary>
    Private Sub CreaFileIstat()

        If lstElencoIstat.FocusedItem Is Nothing Then

            MsgBox("Selezionare un modulo da esportare dalla lista!", MsgBoxStyle.Exclamation, "NESSUN MODULO SELEZIONATO")
            Exit Sub
        End If

        Dim strFileModello As String
        Dim strFileIstat As String

        ' The template workbook is looked for in a Data folder under the path GetPercorsoFile
        ' derives from the INI path.
        strFileModello = GetPercorsoFile(INI.PercorsoIni, True) & "Data\Mod. ISTAT C59.xls"

        With lstElencoIstat.FocusedItem
            ' Subitem 1 holds the text of the saved data column, converted implicitly to a date.
            ' Setting Value raises ValueChanged, which already runs CaricaTotali when the date
            ' changes.
            dtPeriodo.Value = .SubItems(1).Text
            ' This explicit call covers a date equal to the current one, where ValueChanged does
            ' not fire.
            CaricaTotali(dtPeriodo.Value)
            ' CaricaTotali ends in CaricaProgressivo, which writes the next free number, so the
            ' saved module's progressive must be written after it.
            txtProgressivo.Text = .Text
            Call CaricaPresenze()
        End With

        ' With Format on a date, "HH" is the 24-hour clock, so an export at 14:05 gets "1405" in
        ' its name.
        strFileIstat = Format(dtPeriodo.Value, "yyMMdd") & Format(TimeOfDay, "HHmm") & ".xls"

        With objIntestazioneIstat
            .progressivo = txtProgressivo.Text
            .comune = txtComune.Text
            .tipo_esercizio = txtTipoEsercizio.Text
            .denominazione = txtDenominazione.Text
            .n_stelle = txtNStelle.Text
            .data_riferimento = getFormatoData(dtPeriodo.Value, Nothing)
            .totPrecedente = txtTotIeri.Text
            .totArrivati = txtTotArrivati.Text
            .totPresentiGiorno = txtTot.Text
            .totPartiti = txtTotPartiti.Text
            .totPresentiNotte = txtTotNotte.Text
        End With

        ' The four label totals were just filled by TotaliArrPart inside CaricaPresenze.
        Call EsportaIstat(strFileModello, strFileIstat, lstItaliani, lstStranieri, lblTotAI.Text, lblTotPI.Text, lblTotAS.Text, lblTotPS.Text)

    End Sub

    ''' <summary>
    ''' Setting dtPeriodo runs CaricaTotali through ValueChanged. Setting dtCercaData runs
    ''' CercaModulo, which exits because the module list is still empty until CaricaModuliIstat
    ''' fills it.
    ''' </summary>
    Public Sub visualizza()
        dtPeriodo.Value = Now
        dtCercaData.Value = Now
        Call CaricaModuliIstat()
        Call CaricaIntestazione()

        Me.Show()
    End Sub


    ''' <summary>
    ''' Keeps one header row per nTabSelezionato. With no row it reopens the whole table and appends
    ''' one; otherwise it edits the row bRsEOF left in rs, and nTab is written in both cases.
    ''' </summary>
    Private Sub SalvaIntestazione()
        If bRsEOF("Select * from tblAlloggiatiIntestazioneIstat where nTab=" & nTabSelezionato, False) = True Then
            apriConnessione("Select * from tblAlloggiatiIntestazioneIstat", False)
            rs.AddNew()
        End If

        rs.Fields("comune").Value = txtComune.Text
        rs.Fields("tipo_esercizio").Value = txtTipoEsercizio.Text
        rs.Fields("denominazione").Value = txtDenominazione.Text
        rs.Fields("n_stelle").Value = txtNStelle.Text
        rs.Fields("nTab").Value = nTabSelezionato
        rs.Update()
        chiudiConnessione(False)
    End Sub

    Private Sub SalvaIstat()

        ' The row is looked up by idprog and year. When it is missing, a new row is added; otherwise
        ' the row bRsEOF left open in rs is updated.
        If bRsEOF("Select * from tblAlloggiatiSchedeIstat where idprog=" & CLng(Val(txtProgressivo.Text)) & " and anno=" & DatePart(DateInterval.Year, dtPeriodo.Value), False) = True Then
            apriConnessione("Select * from tblAlloggiatiSchedeIstat", False)
            rs.AddNew()
            ' idprog is set only on a new row, so an existing row keeps its number. Val in the
            ' lookup reads the leading digits, e.g. "12abc" gives 12.
            rs.Fields("idprog").Value = txtProgressivo.Text
        End If

        rs.Fields("data").Value = getFormatoData(dtPeriodo.Value, Nothing)
        rs.Fields("anno").Value = DatePart(DateInterval.Year, dtPeriodo.Value)
        rs.Fields("arrivati").Value = txtTotArrivati.Text
        rs.Fields("partiti").Value = txtTotPartiti.Text
        rs.Update()
        chiudiConnessione(False)


    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Call ImpostaTab()
    End Sub

    ''' <summary>
    ''' Only the third tab (index 2) triggers work: it rebuilds the presence lists for the current
    ''' dtPeriodo.
    ''' </summary>
    Private Sub ImpostaTab()
        Select Case TabControl1.SelectedIndex
            Case 0
            Case 1
            Case 2
                Call CaricaPresenze()
        End Select
    End Sub


    ''' <summary>
    ''' Fills five counters for the day. Present-before counts guests who checked in earlier and
    ''' leave on or after the day or have no check-out. Arrivals and departures count exact data_in
    ''' and data_out matches. Example: 10 present before plus 3 arrivals gives 13, and 2 departures
    ''' leaves 11 for the night.
    ''' </summary>
    Private Sub CaricaTotali(ByVal strData As String)

        Dim strSql As String

        strSql = "Select count(*) from tblAlloggiatiCheck where data_in='" & strData & "'"


        chiudiConn()
        apriConn()
        strData = getFormatoData(strData, Nothing)
        ' format(...,'yyyymmdd') turns both sides into year-month-day digit strings, so string
        ' order matches calendar order.
        txtTotIeri.Text = VuotoNumero(getCampoDaRs("tblAlloggiatiCheck", "(format(data_in,'yyyymmdd')<format('" & strData & "','yyyymmdd') and " _
        & " format(data_out,'yyyymmdd')>=format('" & strData & "','yyyymmdd')) or (format(data_in,'yyyymmdd')<format('" & strData & "','yyyymmdd') and (data_out='' or data_out is null))", "count(*)", Nothing, Nothing))

        txtTotArrivati.Text = VuotoNumero(getCampoDaRs("tblAlloggiatiCheck", "data_in='" & strData & "'", "count(*)", Nothing, Nothing))
        txtTot.Text = CInt(txtTotIeri.Text) + CInt(txtTotArrivati.Text)
        txtTotPartiti.Text = VuotoNumero(getCampoDaRs("tblAlloggiatiCheck", "data_out='" & strData & "'", "count(*)", Nothing, Nothing))
        txtTotNotte.Text = CInt(txtTot.Text) - CInt(txtTotPartiti.Text)
        chiudiConn()
        ' The progressive is recomputed last, so every date change resets txtProgressivo to the
        ' next free number for that year.
        Call CaricaProgressivo()

    End Sub

    ''' <summary>
    ''' The next progressive is the highest idprog saved for the dtPeriodo year plus one, so
    ''' numbering restarts each year. For example, max 41 gives 42, and no rows gives 1.
    ''' </summary>
    Private Sub CaricaProgressivo()
        Dim nProgressivo, nAnno As Integer

        nAnno = DatePart(DateInterval.Year, dtPeriodo.Value)

        nProgressivo = VuotoNumero(getCampoDaRs("tblAlloggiatiSchedeIstat", "anno=" & nAnno, "max(idprog)", Nothing, Nothing))

        If nProgressivo = 0 Then
            nProgressivo = 1
        Else : If IsNumeric(nProgressivo) Then
                nProgressivo = nProgressivo + 1
            Else : nProgressivo = 1
            End If
        End If

        txtProgressivo.Text = nProgressivo
        ' The label shows "/ " followed by the year, and it also appears in the save confirmation.
        lblAnno.Text = "/ " & nAnno
    End Sub

    ''' <summary>
    ''' Loads the saved header for nTabSelezionato into the text boxes, or blanks them when no row
    ''' exists.
    ''' </summary>
    Private Sub CaricaIntestazione()

        If bRsEOF("Select * from tblAlloggiatiIntestazioneIstat where nTab=" & nTabSelezionato, False) = False Then
            txtComune.Text = Nullo(rs.Fields("comune"))
            txtTipoEsercizio.Text = Nullo(rs.Fields("tipo_esercizio"))
            txtDenominazione.Text = Nullo(rs.Fields("denominazione"))
            txtNStelle.Text = Nullo(rs.Fields("n_stelle"))
        Else
            txtComune.Text = ""
            txtTipoEsercizio.Text = ""
            txtDenominazione.Text = ""
            txtNStelle.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Fires on every change of the date, including the assignments in visualizza, NuovoModulo,
    ''' CreaFileIstat and CaricaModuloSel.
    ''' </summary>
    Private Sub dtPeriodo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtPeriodo.ValueChanged
        CaricaTotali(dtPeriodo.Value)
    End Sub
    ''' <summary>
    ''' The arrivals pass runs before the departures pass, so departures can update the rows
    ''' arrivals created. lblDataRiferimento's text doubles as the date string in the queries.
    ''' </summary>
    Private Sub CaricaPresenze()
        '*** Carica lista partenze
        frmAttesa.visualizza(tipoAttesa.Caricamento, "")
        Me.lblDataRiferimento.Text = getFormatoData(dtPeriodo.Value, Nothing)
        Me.lstItaliani.Items.Clear()
        Me.lstStranieri.Items.Clear()
        Call CaricaLstPresenze(True, Me.lblDataRiferimento.Text)
        Call CaricaLstPresenze(False, Me.lblDataRiferimento.Text)

        Call TotaliArrPart()


        Call ChiudiFormAttesa()
    End Sub
    Private Sub CaricaLstPresenze(ByVal bIn As Boolean, ByVal strData As String)
        Call CaricaLstTmp(bIn, strData)
        ' Setting Sorted sorts the hidden list boxes, so equal provinces or states sit next to
        ' each other, and the run counting in CaricaLstPartArr needs that order.
        Me.lstTmpItaliani.Sorted = True
        Me.lstTmpStranieri.Sorted = True
        Call CaricaLstPartArr(bIn, Me.lstItaliani, Me.lstTmpItaliani)
        Call CaricaLstPartArr(bIn, Me.lstStranieri, Me.lstTmpStranieri)
    End Sub
    Private Sub TotaliArrPart()
        Dim nArr, nPart As Integer
        Call getTotale(Me.lstItaliani, nArr, nPart)
        Me.lblTotAI.Text = nArr
        Me.lblTotPI.Text = nPart

        Call getTotale(Me.lstStranieri, nArr, nPart)
        Me.lblTotAS.Text = nArr
        Me.lblTotPS.Text = nPart

    End Sub
    ''' <summary>
    ''' Sums column 2 (arrivals) and column 3 (departures) over every row, converting the cell text
    ''' implicitly. An empty list gives 0 and 0.
    ''' </summary>
    Private Sub getTotale(ByVal lstView As ListView, ByRef nArr As Integer, ByRef nPart As Integer)
        Dim n As Integer
        nArr = 0
        nPart = 0

        For n = 0 To lstView.Items.Count - 1
            nArr = nArr + lstView.Items(n).SubItems(2).Text
            nPart = nPart + lstView.Items(n).SubItems(3).Text
        Next
    End Sub
    ''' <summary>
    ''' Collects one entry per stay whose data_in (or data_out when bIn is False) equals the date.
    ''' Italians go into the temp list by province and everyone else by state.
    ''' </summary>
    Private Sub CaricaLstTmp(ByVal bIn As Boolean, ByVal strData As String)
        Dim strSql As String
        Dim strStato As String
        Dim strProv As String

        strSql = "SELECT tblAlloggiatiCheck.id,idcliente,prov_residenza,stato_residenza  from tblAlloggiatiCheck inner join tblAlloggiatiSchedeAlloggiati on tblAlloggiatiCheck.id=tblAlloggiatiSchedeAlloggiati.id  where data_" & IIf(bIn = True, "in", "out") & _
        "='" & strData & "' " & _
        " order by prov_residenza"

        Me.lstTmpItaliani.Items.Clear()
        Me.lstTmpStranieri.Items.Clear()

        If bRsEOF(strSql, False) = False Then
            Do While rs.EOF = False
                ' With no state on the stay's own guest row, state and province come from the row
                ' of the same idcliente flagged bcapo.
                If IsDBNull(rs.Fields("stato_residenza").Value) Then
                    strStato = getCampoDaRs("tblAlloggiatiSchedeAlloggiati", "idcliente=" & rs.Fields("idcliente").Value & " and bcapo=true", "stato_residenza", Nothing, Nothing)
                    strProv = getCampoDaRs("tblAlloggiatiSchedeAlloggiati", "idcliente=" & rs.Fields("idcliente").Value & " and bcapo=true", "prov_residenza", Nothing, Nothing)
                Else
                    strStato = rs.Fields("stato_residenza").Value
                    strProv = Nullo(rs.Fields("prov_residenza"))
                End If


                ' Only the exact text "ITALIA" counts as Italian; any other value, empty included,
                ' goes to the foreign list.
                If strStato = "ITALIA" Then
                    Me.lstTmpItaliani.Items.Add(strProv)

                Else
                    Me.lstTmpStranieri.Items.Add(strStato)
                End If
                rs.MoveNext()
            Loop
            chiudiConnessione(False)
        End If
    End Sub
    ''' <summary>
    ''' Run-length counts the sorted temp list into one list-view row per distinct name: the text is
    ''' a 1-based row number, subitem 1 the name, subitem 2 arrivals and subitem 3 departures.
    ''' Example: arrivals [MI, MI, RM] gives MI 2 and RM 1; departures [RM] then set RM's column 3
    ''' to 1.
    ''' </summary>
    Private Sub CaricaLstPartArr(ByVal bIn As Boolean, ByVal lstView As ListView, ByVal lstTmp As ListBox)
        Dim lstVItm As ListViewItem
        Dim nCol As Integer
        Dim strProv As String
        Dim n As Integer

        nCol = IIf(bIn = True, 2, 3)

        strProv = ""
        n = 1

        With lstView
            .SuspendLayout()
            If lstTmp.Items.Count > 0 Then
                For i As Integer = 0 To lstTmp.Items.Count - 1

                    ' A repeated name extends the current run, and the running count is rewritten
                    ' into that name's row.
                    If strProv = lstTmp.Items.Item(i).ToString Then
                        n = n + 1
                        lstVItm = .FindItemWithText(strProv, True, 0)
                        If bIn = True Then
                            .Items.Item(lstVItm.Index).SubItems(2).Text = n
                        Else : .Items.Item(lstVItm.Index).SubItems(3).Text = n
                        End If

                    Else
                        n = 1
                        strProv = lstTmp.Items.Item(i).ToString
                        If .Items.Count > 0 Then
                            lstVItm = .FindItemWithText(strProv, True, 0)
                        Else
                            lstVItm = Nothing
                        End If
                        ' A name not yet in the view gets a new row with 0 in the column the other
                        ' pass fills.
                        If lstVItm Is Nothing Then

                            lstVItm = New ListViewItem()
                            lstVItm.Text = .Items.Count + 1
                            lstVItm.SubItems.Insert(1, New ListViewItem.ListViewSubItem(Nothing, strProv))
                            If bIn = True Then
                                lstVItm.SubItems.Insert(2, New ListViewItem.ListViewSubItem(Nothing, n))
                                lstVItm.SubItems.Insert(3, New ListViewItem.ListViewSubItem(Nothing, 0))
                            Else
                                lstVItm.SubItems.Insert(2, New ListViewItem.ListViewSubItem(Nothing, 0))
                                lstVItm.SubItems.Insert(3, New ListViewItem.ListViewSubItem(Nothing, n))
                            End If
                            .Items.Add(lstVItm)
                        Else
                            If bIn = True Then
                                .Items.Item(lstVItm.Index).SubItems(2).Text = n
                            Else : .Items.Item(lstVItm.Index).SubItems(3).Text = n
                            End If
                            .Items(lstVItm.Index) = lstVItm
                        End If

                    End If
                Next
            End If
            .ResumeLayout()
        End With

    End Sub
    ''' <summary>
    ''' Lists every saved module, highest progressive first and across all years. The date text
    ''' shown in subitem 1 is read back as a date when a module is loaded or exported.
    ''' </summary>
    Private Sub CaricaModuliIstat()
        Dim lstVItm As ListViewItem

        With lstElencoIstat
            .Items.Clear()
            .SuspendLayout()

            If bRsEOF("Select * from tblAlloggiatiSchedeIstat order by idprog desc", False) = False Then
                Do While rs.EOF = False
                    lstVItm = New ListViewItem
                    lstVItm.Text = rs.Fields("idprog").Value
                    lstVItm.SubItems.Insert(1, New ListViewItem.ListViewSubItem(Nothing, rs.Fields("data").Value))
                    lstVItm.SubItems.Insert(2, New ListViewItem.ListViewSubItem(Nothing, rs.Fields("arrivati").Value))
                    lstVItm.SubItems.Insert(3, New ListViewItem.ListViewSubItem(Nothing, rs.Fields("partiti").Value))
                    .Items.Add(lstVItm)
                    rs.MoveNext()
                Loop
                chiudiConnessione(False)
            End If


            .AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

            .ResumeLayout()
        End With
    End Sub

    Private Sub dtCercaData_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtCercaData.ValueChanged
        ' The date is formatted as SalvaIstat stores it, so it can match the text in subitem 1;
        ' True includes subitems in the search.
        CercaModulo(getFormatoData(dtCercaData.Value, Nothing), True)
    End Sub
    ''' <summary>
    ''' Every row is reset to black first, so clearing the search also clears the highlight. The
    ''' first match is then scrolled into view, selected and coloured red.
    ''' </summary>
    Private Sub CercaModulo(ByVal strRicerca As String, ByVal bData As Boolean)
        Dim lstVItm As ListViewItem

        If lstElencoIstat.Items.Count > 0 Then
            For i As Integer = 0 To lstElencoIstat.Items.Count - 1
                lstElencoIstat.Items.Item(i).ForeColor = Color.Black
            Next
            If strRicerca = "" Then Exit Sub
            lstVItm = lstElencoIstat.FindItemWithText(strRicerca, bData, 0)
            If lstVItm Is Nothing = False Then
                lstVItm.EnsureVisible()
                lstVItm.Selected = True
                lstVItm.ForeColor = Color.Red
            End If
        End If
    End Sub


    ''' <summary>
    ''' Uses the same order as CreaFileIstat, with the progressive written after CaricaTotali, then
    ''' shows the first tab for editing.
    ''' </summary>
    Private Sub CaricaModuloSel()
        If lstElencoIstat.FocusedItem Is Nothing = False Then

            With lstElencoIstat.FocusedItem
                dtPeriodo.Value = .SubItems(1).Text
                CaricaTotali(dtPeriodo.Value)
                txtProgressivo.Text = .Text
            End With
            TabControl1.SelectedTab = Me.TabPage1
        Else
            MsgBox("Selezionare un modulo da caricare!", MsgBoxStyle.Exclamation, _
           "NESSUN MODULO SELEZIONATO")
        End If

    End Sub

    Private Sub cmdNuovoProgIstat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNuovoProgIstat.Click
        CaricaProgressivo()
    End Sub

    Private Sub txtCercaModulo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCercaModulo.TextChanged
        CercaModulo(Me.txtCercaModulo.Text, False)
    End Sub

    ''' <summary>
    ''' Unknown tags fall through and do nothing.
    ''' </summary>
    Private Sub _Toolbar1_Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Toolbar1_Button7.Click, _Toolbar1_Button2.Click, _Toolbar1_Button1.Click, ToolStripButton1.Click, ToolStripButton3.Click
        Dim btn As ToolStripItem
        btn = sender

        Select Case btn.Tag
            Case "aggiorna"
                Call CaricaModuliIstat()
            Case "nuovo"
                Call NuovoModulo()
            Case "carica"
                Call CaricaModuloSel()
            Case "esporta"
                Call CreaFileIstat()
            Case "chiudi"
                Me.Close()
        End Select

    End Sub

    ''' <summary>
    ''' Resets to today and recomputes the counters, so the progressive becomes the next free number
    ''' for today's year.
    ''' </summary>
    Private Sub NuovoModulo()
        dtPeriodo.Value = Now
        CaricaTotali(dtPeriodo.Value)
        TabControl1.SelectedTab = Me.TabPage1
    End Sub

    Private Sub _cmdSceltaSpostamento_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles _cmdSceltaSpostamento_1.Click, _cmdSceltaSpostamento_0.Click
        With TabControl1

            ' _cmdSceltaSpostamento_0 steps one tab back and the other button one tab forward.
            If sender.Equals(_cmdSceltaSpostamento_0) = True Then
                .SelectedIndex = .SelectedIndex - 1
            Else : .SelectedIndex = .SelectedIndex + 1
            End If
        End With
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click, Button1.Click
        With TabControl1
            If sender.Equals(Button1) = True Then
                .SelectedIndex = .SelectedIndex - 1
            Else
                ' Saving writes the header first and then the module row. The form moves to the
                ' list tab and reloads it whether or not the user confirms.
                If MsgBox("Confermare il salvataggio del modulo N° " & txtProgressivo.Text _
                  & Space(1) & lblAnno.Text & "?", _
                    MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATTENZIONE!") = MsgBoxResult.Yes Then
                    Call SalvaIntestazione()
                    Call SalvaIstat()
                End If
                .SelectedTab = TabPage3
                Call CaricaModuliIstat()
            End If

        End With
    End Sub

    Private Sub txtProgressivo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProgressivo.Leave
        ' Focus is sent back until the text is numeric, so the field cannot be left holding, e.g.,
        ' "12a".
        If Not IsNumeric(txtProgressivo.Text) Then
            MsgBox("Inserire un numero progressivo corretto per il modulo!", MsgBoxStyle.Exclamation, "FORMATO PROGRESSIVO ERRATO")
            txtProgressivo.Focus()
        End If
    End Sub
End Class
