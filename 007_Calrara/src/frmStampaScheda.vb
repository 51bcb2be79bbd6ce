''' <summary>
''' A form that works in one of two modes, chosen by visualizza. In create mode it lists
''' head-of-group check-ins that have no PS card and adds rows to tblAlloggiatiSchedePS for the
''' checked ones. In print mode it lists existing cards, deletes them or prints them. bFormStampa
''' holds the mode and decides which toolbar buttons show, the column captions, what the shared
''' toolbar handler does and what a refresh reloads. Both lists apply the same filter string from
''' getFiltriUsati. Many steps read rs or rs2 right after apriConnessione or bRsEOF, so the order of
''' open, read and close calls matters.
''' </summary>
Public Class frmStampaScheda
    Private strDataArrivo As String
    ''' <summary>
    ''' True in print mode and False in create mode; set only by visualizza and read by every
    ''' mode-dependent branch.
    ''' </summary>
    Private bFormStampa As Boolean

    Private Sub frmStampaScheda_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        impostaSfondo(Me)

        ' The client picker's search button is wired here in code, so choosing a client runs the
        ' lookup and then reloads the list for the current mode.
        AddHandler ObjCercaCliente1.btnCerca.Click, AddressOf txtCliente_Click

    End Sub

    ''' <summary>
    ''' The mode must be stored before ImpostaForm runs, because ImpostaForm reads bFormStampa to
    ''' set captions and button visibility.
    ''' </summary>
    Public Overloads Sub visualizza(ByVal bStampa As Boolean)
        bFormStampa = bStampa

        CaricaComboTipoAlloggiato(cmbTipoAlloggiato)

        ImpostaForm()
        Me.Show()
    End Sub
    Private Sub ImpostaForm()

        ' Button3 is visible only in create mode, while ToolStripButton1 and ToolStripButton2 are
        ' visible only in print mode.
        _Toolbar1_Button3.Visible = Not bFormStampa

        ToolStripButton1.Visible = bFormStampa
        ToolStripButton2.Visible = bFormStampa

        If bFormStampa Then
            Me.Text = "Stampa schede PS"
            grpCheck.Text = "Elenco schede PS"
            ' In print mode elimina and stampa read column 0 (Text) as the card number, and stampa
            ' reads sub-item 2 as the arrival date, matching the idscheda, data, data_in order of
            ' the aggiornaSchede query.
            lstAlloggiati.Columns(0).Text = "N°"
            lstAlloggiati.Columns(1).Text = "Data di creazione"
            lstAlloggiati.Columns(2).Text = "Check IN"
        Else
            Me.Text = "Crea schede PS"
            grpCheck.Text = "Elenco check in senza scheda PS"
            ' In create mode getIDCheck matches each row by reading sub-item 2 as the check-in
            ' date and sub-item 3 as the check-out date.
            lstAlloggiati.Columns(0).Text = "ID"
            lstAlloggiati.Columns(1).Text = "Tipo alloggiato"
            lstAlloggiati.Columns(2).Text = "Ultimo Check IN"
        End If
    End Sub

    Private Sub ricercaAlloggiati()

        Dim strConnOld As String
        ' strConn is saved here and restored at the end, so later queries use the connection
        ' string that was current before the lookup.
        strConnOld = strConn

        Dim strSql As String
        Dim selezionato As String

        Dim objRicerca As New frmRicerca

        ' Only head-of-group rows (bcapo=true) are offered; a selected idcliente then fills the
        ' picker's name label.
        strSql = "Select idcliente,nome + ' ' + cognome from tblAlloggiatiSchedeAlloggiati "
        strSql &= " where bcapo=true "
        selezionato = objRicerca.visualizza("Clienti", strSql, "idcliente,nome + ' ' + cognome", 0)

        If selezionato <> "" Then
            ObjCercaCliente1.lblNome.Text = getCampoDaRs("tblAlloggiatiSchedeAlloggiati", "idcliente=" & selezionato & " and bcapo=true", "nome,cognome", True)
        Else
            ObjCercaCliente1.lblNome.Text = ""
        End If

        strConn = strConnOld

    End Sub
    Private Sub chkSelTutti_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelTutti.CheckedChanged
        ChekkaLstView(chkSelTutti.Checked, lstAlloggiati)
    End Sub
    ''' <summary>
    ''' Handles all five toolbar buttons and dispatches on the button's Tag and the mode. A tag that
    ''' is not listed for the current mode does nothing, for example "nuovo" in print mode or
    ''' "stampa" in create mode.
    ''' </summary>
    Private Sub _Toolbar1_Button1_Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button3.Click, _Toolbar1_Button4.Click, ToolStripButton1.Click, ToolStripButton2.Click
        Dim oToolStripButton As ToolStripItem
        oToolStripButton = sender

        If bFormStampa Then
            Select Case oToolStripButton.Tag
                Case "aggiorna"
                    aggiornaSchede()
                Case "elimina"
                    elimina()
                Case "stampa"
                    stampa()
                Case "chiudi"
                    Me.Close()
            End Select
        Else
            Select Case oToolStripButton.Tag
                Case "aggiorna"
                    aggiornaAlloggiati()
                Case "nuovo"
                    nuovaScheda()
                Case "chiudi"
                    Me.Close()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' The grid is cleared and sized first, then filled, then styled. setLayout walks the rows that
    ''' already exist, so it has to run last.
    ''' </summary>
    Public Sub CaricaDatiInGriglia(ByVal idcliente As Integer)
        DisegnaGriglia()
        caricaGriglia(idcliente)
        setLayout()
    End Sub
    Private Sub DisegnaGriglia()
        With msElenco
            .SuspendLayout()
            .Rows.Clear()
            ' Eight columns hold four label/value pairs on each row.
            .ColumnCount = 8

            ImpostaPermessiUtenteGriglia(msElenco, False, False, False, False, False, False, False)
            .ResumeLayout()
        End With
    End Sub
    Private Sub setLayout()
        With msElenco
            For riga As Integer = 0 To .RowCount - 1
                For colonna As Integer = 0 To .ColumnCount - 1
                    .Item(colonna, riga).Style.Alignment = DataGridViewContentAlignment.MiddleLeft

                    ' colonna Mod 2 is non-zero for odd columns, so the values in columns 1, 3, 5
                    ' and 7 become bold and the labels in the even columns stay regular.
                    If colonna Mod 2 Then
                        .Item(colonna, riga).Style.Font = New Font(.Font, FontStyle.Bold)
                    End If

                Next
            Next
        End With
    End Sub
    Private Sub caricaGriglia(ByVal idcliente As Integer)
        ' Loads every person who shares this idcliente, which is the head of the group and their
        ' guests.
        apriConnessione("Select * from tblAlloggiatiSchedeAlloggiati where idcliente=" & idcliente & " order by idcliente", False)

        With msElenco
            Dim iCont As Integer = 0

            Do While Not rs.EOF

                'SE C'E' IL CAPOFAMIGLIA ALLORA OSPITE=FALSE
                iCont += 1
                ' The head of the group gets the full block (birth, residence, address, document).
                ' Each guest gets only the heading, identity and birth rows.
                If CBool(rs.Fields("bcapo").Value) = True Then
                    'se è il cliente allora non è ospite
                    CaricaRigaAlloggiato(False, iCont)
                Else
                    'è un ospite
                    CaricaRigaAlloggiato(True, iCont)
                End If

                rs.MoveNext()
            Loop
        End With

        chiudiConnessione(False)
    End Sub
    ''' <summary>
    ''' Reads the current record of rs, so it may only be called while caricaGriglia has rs
    ''' positioned on a row. numero becomes the heading, for example "2. " followed by the type.
    ''' </summary>
    Private Sub CaricaRigaAlloggiato(ByVal bOspite As Boolean, ByVal numero As Integer)
        With msElenco
            Dim iCont As Integer = 0

            ' A guest's block starts with a blank separator row; the index stored here is
            ' overwritten before it is used.
            If bOspite Then
                .RowCount += 1
                iCont = .RowCount - 1
            End If

            .Rows.Add(numero & ". " & rs.Fields("tipo_alloggiato").Value)

            .Rows.Add("Cognome:", rs.Fields("cognome").Value, "Nome:", rs.Fields("nome").Value, "Cittadinanza:", rs.Fields("cittadinanza").Value, "Sesso:", rs.Fields("sesso").Value)

            ' Birth row: the town and province are filled only when the birth country is "ITALIA",
            ' compared after UCase. The country and the date are always written to columns 4 to 7.
            .Rows.Add()
            iCont = .RowCount - 1
            'si deve controllare dove è nato
            If UCase(rs.Fields("stato_nascita").Value) = "ITALIA" Then
                .Item(0, iCont).Value = "Luogo di nascita:"
                .Item(1, iCont).Value = rs.Fields("comune_nascita").Value
                .Item(2, iCont).Value = "Prov:"
                .Item(3, iCont).Value = rs.Fields("prov_nascita").Value
            End If
            .Item(4, iCont).Value = "Stato di nascita:"
            .Item(5, iCont).Value = rs.Fields("stato_nascita").Value
            .Item(6, iCont).Value = "Data di nascita:"
            .Item(7, iCont).Value = rs.Fields("data_nascita").Value

            If bOspite = False Then
                .Rows.Add()

                iCont = .RowCount - 1
                'si deve controllare dove è residente
                If UCase(rs.Fields("stato_residenza").Value) = "ITALIA" Then
                    .Item(0, iCont).Value = "Residente in:"
                    .Item(1, iCont).Value = rs.Fields("comune_residenza").Value
                    .Item(2, iCont).Value = "Prov:"
                    .Item(3, iCont).Value = rs.Fields("prov_residenza").Value
                End If

                .Item(4, iCont).Value = "Stato di residenza:"
                .Item(5, iCont).Value = rs.Fields("stato_residenza").Value

                ' The address row is added only when the field is neither null nor empty. AndAlso
                ' keeps the string comparison from running on DBNull.
                If Not IsDBNull(rs.Fields("indirizzo").Value) AndAlso
                    rs.Fields("indirizzo").Value <> "" Then
                    .Rows.Add()
                    iCont = .RowCount - 1
                    .Item(0, iCont).Value = "Indirizzo:"
                    .Item(1, iCont).Value = rs.Fields("indirizzo").Value
                End If

                .Rows.Add()
                iCont = .RowCount - 1

                .Item(0, iCont).Value = "Documento:"
                .Item(1, iCont).Value = rs.Fields("tipo_doc").Value

                .Item(2, iCont).Value = "Numero:"
                .Item(3, iCont).Value = rs.Fields("numero_doc").Value

                .Item(4, iCont).Value = "Rilasciato a:"
                .Item(5, iCont).Value = rs.Fields("luogo_rilascio_doc").Value
                ' The province-of-issue pair is written only when it has a value; otherwise
                ' columns 6 and 7 stay blank.
                If Not IsDBNull(rs.Fields("prov_rilascio_doc").Value) AndAlso
                    rs.Fields("prov_rilascio_doc").Value <> "" Then
                    .Item(6, iCont).Value = "Prov:"
                    .Item(7, iCont).Value = rs.Fields("prov_rilascio_doc").Value

                End If

            End If

        End With
    End Sub
    Private Sub aggiornaAlloggiati()
        Dim strSql As String
        Dim sFiltroAggiuntivo As String

        ' Head-of-group check-ins with a set check-in date whose idcont does not yet appear as an
        ' idcheck in tblAlloggiatiSchedePS. The filters are appended with "and" because this
        ' string is already a condition.
        strSql = "idcont not in (Select idcheck from tblAlloggiatiSchedePS) and bcapo=true  and (data_in<>'' and not data_in is null)"

        sFiltroAggiuntivo = getFiltriUsati()

        If sFiltroAggiuntivo <> "" Then
            strSql &= " and " & sFiltroAggiuntivo
        End If

        CaricaLstAlloggiati(lstAlloggiati, "", strSql, "data_in,ora_in")

        ' Shows the row count; the Integer becomes the label text through implicit conversion.
        lblTotale.Text = lstAlloggiati.Items.Count
    End Sub
    Private Sub cercaAlloggiati()
        ricercaAlloggiati()

    End Sub
    ''' <summary>
    ''' Opens rs on tblAlloggiatiSchedePS so that creaScheda can append to it. Checked rows with no
    ''' matching check (getIDCheck returning 0) are skipped without a message. The final reload
    ''' drops rows that now have a card, because their idcont now appears in idcheck.
    ''' </summary>
    Private Sub nuovaScheda()
        If lstAlloggiati.CheckedItems.Count > 0 Then
            Dim strsql As String
            Dim lngId As Integer
            Dim lngIDCheck As Integer

            strsql = "Select * from tblAlloggiatiSchedePS"
            apriConnessione(strsql, False)

            For i As Integer = 0 To lstAlloggiati.CheckedItems.Count - 1
                'per ogni alloggiato

                lngIDCheck = getIDCheck(lstAlloggiati.CheckedItems.Item(i))

                If lngIDCheck > 0 Then
                    ' The item's Tag carries the lodger id that is stored in the card's id field.
                    creaScheda(lstAlloggiati.CheckedItems.Item(i).Tag, lngIDCheck)
                End If
            Next

            chiudiConnessione(False)

            MsgBox("Creazione schede completata!", MsgBoxStyle.Information, "")

            aggiornaAlloggiati()
        Else
            MsgBox("Selezionare almeno un cliente per cui si vuole creare una scheda PS", MsgBoxStyle.Exclamation, "NESSUN CLIENTE SELEZIONATO")
        End If
    End Sub
    ''' <summary>
    ''' Returns the highest idscheda plus 1, so a maximum of 41 gives 42. An empty table (NULL
    ''' maximum) or no row gives 1. The lookup reads rs2, so the rs that creaScheda is appending to
    ''' is not moved. Because each card is saved before the next number is read, cards created in
    ''' one run get consecutive numbers.
    ''' </summary>
    Private Function getMaxIDScheda() As Integer
        Dim strSql As String
        Dim lngMAXID As Integer = 0
        strSql = "Select max(idscheda) from tblAlloggiatiSchedePS"

        If Not bRsEOF(strSql, True) Then
            If Not IsDBNull(rs2.Fields(0).Value) Then
                lngMAXID = rs2.Fields(0).Value + 1
            Else
                lngMAXID = 1
            End If
            chiudiConnessione(True)

        Else
            lngMAXID = 1
        End If
        Return lngMAXID
    End Function
    ''' <summary>
    ''' Finds the check row by lodger id and check-in date. An empty check-out cell matches open
    ''' stays whose data_out is empty or null; otherwise the date must match exactly. Quotes are
    ''' doubled, and the first idcont found is returned, or 0 when there is none.
    ''' </summary>
    Private Function getIDCheck(ByVal lst As ListViewItem) As Integer
        Dim strSql As String
        strSql = "Select idcont from tblAlloggiatiCheck " &
                " where id=" & lst.Tag & " and data_in='" & Replace(lst.SubItems(2).Text, "'", "''") & "' "

        If lst.SubItems(3).Text = "" Then
            strSql &= " and (data_out='' or data_out is null)"
        Else
            strSql &= " and data_out='" & Replace(lst.SubItems(3).Text, "'", "''") & "'"
        End If

        If Not bRsEOF(strSql, True) Then
            Return rs2.Fields(0).Value
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Expects rs to be open on tblAlloggiatiSchedePS, which nuovaScheda does first. The card is
    ''' dated today as a short date string.
    ''' </summary>
    Private Sub creaScheda(ByVal id As Integer, ByVal idcheck As Integer)

        rs.AddNew()
        rs.Fields("idscheda").Value = getMaxIDScheda()
        rs.Fields("data").Value = Date.Today.ToShortDateString
        rs.Fields("id").Value = id
        rs.Fields("idcheck").Value = idcheck

        rs.Update()
    End Sub
    Private Sub aggiornaSchede()
        Dim strSql As String
        Dim sFiltroAggiuntivo As String

        ' Joins each card to its check (idcheck = idcont) and then to its lodger (id). The column
        ' order fixes what elimina and stampa read from each list item.
        strSql = "SELECT idscheda,data,data_in,data_out,nome,cognome,sesso,data_nascita,tblAlloggiatiSchedeAlloggiati.id " &
                    " FROM (tblAlloggiatiSchedeAlloggiati INNER JOIN tblAlloggiatiCheck" &
                            " ON tblAlloggiatiSchedeAlloggiati.id = tblAlloggiatiCheck.id) " &
                            " INNER JOIN tblAlloggiatiSchedePS ON tblAlloggiatiCheck.idcont = tblAlloggiatiSchedePS.idcheck "

        sFiltroAggiuntivo = getFiltriUsati()

        If sFiltroAggiuntivo <> "" Then
            ' Here the filter starts a WHERE clause, since the base query has none.
            strSql &= " where " & sFiltroAggiuntivo
        End If

        strSql &= " ORDER BY idscheda desc"

        CaricaRecordsetInListView(strSql, lstAlloggiati, False, "id")
        lstAlloggiati.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

        lblTotale.Text = lstAlloggiati.Items.Count
    End Sub
    Private Sub cercaSchede()
        ricercaAlloggiati()
        aggiornaSchede()
    End Sub
    Private Sub elimina()
        If lstAlloggiati.CheckedItems.Count > 0 Then
            ' Asks once, then runs one DELETE per checked item using its Text (the idscheda), and
            ' finally reloads the list.
            If MsgBox("Sei sicuro di voler eliminare le schede PS selezionate?", vbQuestion + vbYesNo) = vbYes Then
                Dim strsql As String
                strsql = "DELETE FROM tblAlloggiatiSchedePS where idscheda="

                For i As Integer = 0 To lstAlloggiati.CheckedItems.Count - 1

                    eseguiQuery(strsql & lstAlloggiati.CheckedItems.Item(i).Text)

                Next
                MsgBox("Eliminazione eseguita!", MsgBoxStyle.Information, "")
                aggiornaSchede()
            End If
        Else
            MsgBox("Selezionare almeno una scheda PS da eliminare", MsgBoxStyle.Exclamation, "NESSUNA SCHEDA PS SELEZIONATA")
        End If

    End Sub
    ''' <summary>
    ''' For each checked card, finds the group's idcliente from the lodger id in Tag, rebuilds
    ''' msElenco for that group and prints it as its own job. The subtitle carries the card number
    ''' and the data_in shown in sub-item 2.
    ''' </summary>
    Private Sub stampa()
        Dim IDCliente As String
        If lstAlloggiati.CheckedItems.Count > 0 Then

            For Each lst As ListViewItem In lstAlloggiati.CheckedItems
                ' IDCliente is a String passed to an Integer parameter, so it is converted
                ' implicitly.
                IDCliente = getCampoDaRs("tblAlloggiatiSchedeAlloggiati", "id=" & lst.Tag, "idcliente")

                CaricaDatiInGriglia(IDCliente)

                msElenco.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)

                StampaGriglia(msElenco, intestazioneStampe.nome & " (" & intestazioneStampe.citta & ")",
                              "Scheda di notifica n° " & lst.Text & " - Data di arrivo: " & lst.SubItems(2).Text, True, True, False)
            Next
        Else
            MsgBox("Selezionare almeno una scheda PS da stampare", MsgBoxStyle.Exclamation, "NESSUNA SCHEDA PS SELEZIONATA")
        End If
    End Sub
    Private Sub txtCliente_Click(sender As Object, e As EventArgs)
        ricercaAlloggiati()
        aggiorna()
    End Sub
    ''' <summary>
    ''' Reloads whichever list the current mode shows, so that filter changes take effect.
    ''' </summary>
    Private Sub aggiorna()
        If bFormStampa Then
            aggiornaSchede()
        Else
            aggiornaAlloggiati()
        End If
    End Sub

    Private Sub txtCittadinanza_Click(sender As Object, e As EventArgs) Handles txtCittadinanza.Click
        ricercaCittadinanza()
        aggiorna()
    End Sub
    Private Sub ricercaCittadinanza()
        Dim strRicerca As New frmRicerca
        Dim sCittadinanza As String

        ' Searches citizenship among foreign places; the result is trimmed, and an empty result
        ' clears the filter box.
        sCittadinanza = strRicerca.visualizza(mdlAlloggiato.tipoRicerca.CITTADINANZA, mdlAlloggiato.tipoLuogo.ESTERO)

        If sCittadinanza <> "" Then
            txtCittadinanza.Text = Trim(sCittadinanza)
        Else
            txtCittadinanza.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Each active filter adds "condition and ". The closing call trims the trailing "and " and
    ''' wraps the rest in brackets. With only the check-in date set, the result is the data_in
    ''' condition in brackets. With no filters it returns "", and callers then append nothing.
    ''' </summary>
    Private Function getFiltriUsati() As String
        Dim filtriUsati As String

        filtriUsati = ""

        If dtPeriodo_0.Checked Then
            filtriUsati &= " data_in='" & getFormatoData(dtPeriodo_0.Value) & "' and "
        End If

        If dtPeriodo_1.Checked Then
            filtriUsati &= " data_out='" & getFormatoData(dtPeriodo_1.Value) & "' and "
        End If

        If cmbTipoAlloggiato.Text <> "" Then
            filtriUsati &= " tipo_alloggiato='" & Replace(cmbTipoAlloggiato.Text, "'", "''") & "' and "
        End If

        If ObjCercaCliente1.isClienteSelezionato Then
            ' Matches the lodger's "nome cognome" against the name shown in the client picker,
            ' with quotes doubled.
            filtriUsati &= " nome + ' ' + cognome ='" & Replace(ObjCercaCliente1.lblNome.Text, "'", "''") & "' and "
        End If

        If txtCittadinanza.Text <> "" Then
            filtriUsati &= " cittadinanza='" & Replace(txtCittadinanza.Text, "'", "''") & "' and "
        End If

        If filtriUsati <> "" Then
            filtriUsati = "(" & getStringaSenzaFinale(filtriUsati, 4) & ")"
        End If

        Return filtriUsati
    End Function
End Class
