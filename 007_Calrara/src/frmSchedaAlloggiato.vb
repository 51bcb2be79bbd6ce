' Windows form for entering or editing one guest registration row in
' tblAlloggiatiSchedeAlloggiati, and for main guests also the linked customer row in tblClienti. A
' caller opens it through one of the two visualizza functions. These set the form state
' (idCliente, idUnico, statoCorrente, bNuovoCliente), clear and load the controls, take a snapshot
' into vtAlloggiati and show the form modally, and the return value is read after the dialog
' closes. Saving runs isTuttoOk, then SalvaNuovoCliente and SalvaAlloggiato; each writes through
' the recordset rs and then queries again to learn the key it wrote. Lookup buttons open
' frmRicerca and store the matched database id in the Tag of the text box they fill.
Imports ADODB
Imports fgen

Public Class frmSchedaAlloggiato
    Dim risultato As String = ""

    ''' <summary>
    ''' Customer code: cod_cli in tblClienti and idcliente in the registration table. The
    ''' no-argument visualizza returns it, so it stays 0 when that dialog is closed before saving.
    ''' </summary>
    Private idCliente As Integer
    ''' <summary>
    ''' Id of the registration row being edited. 0 means none, which makes getStrCampoID search by
    ''' customer and SalvaAlloggiato add a new row. Annulla resets it to 0.
    ''' </summary>
    Private idUnico As Integer
    ''' <summary>
    ''' Main guest (ALLOGGIATO) or accompanying guest. It picks which panel shows, which types the
    ''' combo offers, which boxes are validated and whether the customer row is written.
    ''' </summary>
    Private statoCorrente As mdlAlloggiato.tipoOspite
    ''' <summary>
    ''' Snapshot of the form values. It is taken when the dialog opens so Ripristina can restore it,
    ''' and taken again just before SalvaAlloggiato, which reads only from it.
    ''' </summary>
    Private vtAlloggiati As mdlAlloggiato.objAlloggiato
    ''' <summary>
    ''' True only when opened through the no-argument visualizza; it makes SalvaNuovoCliente add a
    ''' tblClienti row instead of updating one.
    ''' </summary>
    Private bNuovoCliente As Boolean = False
    Private idCorrente As String = ""


    ''' <summary>
    ''' Sets the form background only; all data loading happens in visualizza before ShowDialog.
    ''' </summary>
    Private Sub frmSchedaPS_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        impostaSfondo(Me, "")


    End Sub
    ''' <summary>
    ''' Opens the form for an existing customer. Main guests get the full panel and are loaded by
    ''' customer or by row id. Other guests hide that panel, show the name of the row marked bcapo
    ''' for the same customer, and are loaded only when idUnivoco is given. Returns idUnico after
    ''' the modal dialog closes: the saved row id, or 0 after Annulla.
    ''' </summary>
    Public Function visualizza(idrif As Integer, tipo As mdlAlloggiato.tipoOspite, Optional idUnivoco As Integer = 0) As Integer
        statoCorrente = tipo
        idCliente = idrif
        idUnico = idUnivoco
        bNuovoCliente = False
        If statoCorrente = mdlAlloggiato.tipoOspite.ALLOGGIATO Then

            ' ImpostaXInserimentoDati clears the boxes and reloads the combo, which depends on
            ' statoCorrente set above, so it has to run before the data load.
            ImpostaXInserimentoDati(True)
            CaricaDatiCliente()

        Else
            ImpostaXInserimentoDati(False)
            Dim idRsCapo As Integer = getCampoDaRs("tblAlloggiatiSchedeAlloggiati", "bcapo=true and idcliente=" & idCliente, "id", Nothing, Nothing)

            ' The label shows the name and surname of the main guest row found just above, joined
            ' by a space inside the query.
            lblCapo.Text = EseguiQueryParametri("Select nome & ' ' & cognome from tblAlloggiatiSchedeAlloggiati where id=@p0", idRsCapo).Rows(0)(0).ToString
            If idUnico <> 0 Then
                CaricaDatiCliente()
            End If

        End If

        ' The snapshot is taken after loading, so Ripristina returns to the values the dialog
        ' opened with.
        SalvaInVt()
        Me.ShowDialog()


        Return idUnico


    End Function
    ''' <summary>
    ''' Opens an empty main-guest form for a brand-new customer. Returns the cod_cli that
    ''' SalvaNuovoCliente reads back, or 0 if nothing was saved.
    ''' </summary>
    Public Function visualizza() As Integer
        statoCorrente = tipoOspite.ALLOGGIATO
        idCliente = 0
        idUnico = 0
        bNuovoCliente = True
        ImpostaXInserimentoDati(True)
        SalvaInVt()
        Me.ShowDialog()

        Return idCliente

    End Function

    ''' <summary>
    ''' Where clause for the registration table: by row id when one is known, otherwise by customer
    ''' code. For example, idUnico=0 and idCliente=42 gives "idcliente=42".
    ''' </summary>
    Private Function getStrCampoID() As String

        If idUnico = 0 Then
            Return "idcliente=" & idCliente
        Else
            Return "id=" & idUnico
        End If

    End Function


    ''' <summary>
    ''' Fills the controls from the registration row chosen by getStrCampoID. If no row exists and
    ''' no row id was asked for, it falls back to the name, address and document number in
    ''' tblClienti. The field reads use rs as positioned by the bRsEOF call.
    ''' </summary>
    Private Sub CaricaDatiCliente()
        Dim strsql As String = "Select * from tblAlloggiatiSchedeAlloggiati where " & getStrCampoID()

        If Not bRsEOF(strsql, False) Then
            idCorrente = idCliente
            cmbTipoAlloggiato.Text = rs!Tipo_Alloggiato.Value
            txtNome.Text = rs!Nome.Value
            txtCognome.Text = rs!Cognome.Value
            radioSessoM.Checked = IIf(rs!Sesso.Value = "M", True, False)
            dtDataNascita.Value = rs!data_nascita.Value
            ' A birth state equal to ITALIA, ignoring case, means an Italian birthplace, so the
            ' comune and province go in the boxes. Any other state is shown in the place box, with
            ' the province blank and the abroad radio chosen.
            radioLN1.Checked = IIf(UCase(rs!stato_nascita.Value) = "ITALIA", True, False)
            If radioLN1.Checked Then
                txtLuogoNascita.Text = rs!comune_nascita.Value
                txtProvNascita.Text = rs!prov_nascita.Value
            Else
                txtLuogoNascita.Text = rs!stato_nascita.Value
                txtProvNascita.Text = ""
                radioLN2.Checked = True
            End If
            txtCittadinanza.Text = rs!Cittadinanza.Value

            ' Residence and document data are shown only for alloggiato types whose code is below
            ' 19; from 19 up those boxes are emptied.
            If getTipoAlloggiato(cmbTipoAlloggiato.Text) < 19 Then
                radioLR1.Checked = IIf(UCase(rs!stato_residenza.Value) = "ITALIA", True, False)
                If radioLR1.Checked Then
                    txtLuogoResidenza.Text = rs!comune_residenza.Value
                    txtProvResidenza.Text = rs!prov_residenza.Value
                Else
                    txtLuogoResidenza.Text = rs!stato_residenza.Value
                    txtProvResidenza.Text = ""
                    radioLR2.Checked = True
                End If
                txtIndirizzo.Text = Nullo(rs!Indirizzo)
                txtTipoDoc.Text = rs!Tipo_Doc.Value
                txtNumeroDoc.Text = rs!Numero_Doc.Value
                txtLuogoRDoc.Text = rs!Luogo_Rilascio_Doc.Value


                txtProvRDoc.Text = Nullo(rs!prov_rilascio_doc)
                ' A place of issue abroad is stored without a province, as the police file reads it.
                radioLD1.Checked = txtProvRDoc.Text <> ""
                radioLD2.Checked = Not radioLD1.Checked

            Else
                txtLuogoResidenza.Text = ""
                txtProvResidenza.Text = ""
                txtIndirizzo.Text = ""
                txtTipoDoc.Text = ""
                txtNumeroDoc.Text = ""
                txtLuogoRDoc.Text = ""
                txtProvRDoc.Text = ""
            End If
        Else

            ' The customer fallback runs only when no specific row id was asked for; a missing row
            ' with a known id leaves the cleared boxes as they are.
            If idUnico = 0 Then

                strsql = "Select * from tblClienti where cod_cli=" & idCliente
                If Not bRsEOF(strsql, False) Then
                    idCorrente = idCliente
                    txtNome.Text = Nullo(rs!Nome)
                    txtCognome.Text = Nullo(rs!cognome)
                    txtLuogoResidenza.Text = Nullo(rs!citta)
                    txtProvResidenza.Text = Nullo(rs!provincia)
                    txtIndirizzo.Text = Nullo(rs!indirizzo)
                    txtNumeroDoc.Text = Nullo(rs!ndoc)
                    chiudiConnessione(False)
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Copies the controls into vtAlloggiati. For Italy it stores the uppercased caption of the
    ''' first radio as stato_nascita or stato_residenza, and CaricaDaVt compares against that
    ''' caption to select the radio again.
    ''' </summary>
    Private Sub SalvaInVt()

        With Me.vtAlloggiati
            .id = Me.idUnico
            .idcliente = Me.idCliente
            .tipo_alloggiato = cmbTipoAlloggiato.Text
            .nome = txtNome.Text
            .cognome = txtCognome.Text
            .sesso = IIf(radioSessoM.Checked = True, "M", "F")
            .data_nascita = dtDataNascita.Value.Date
            .cittadinanza = txtCittadinanza.Text
            If radioLN1.Checked Then
                .comune_nascita = txtLuogoNascita.Text
                .provincia_nascita = Me.txtProvNascita.Text
                .stato_nascita = UCase(radioLN1.Text)
            Else
                .comune_nascita = ""
                .provincia_nascita = ""
                .stato_nascita = txtLuogoNascita.Text
            End If
            ' An empty residence box blanks all residence and document values. SalvaAlloggiato
            ' then decides from stato_residenza whether to write those columns.
            If Me.txtLuogoResidenza.Text <> "" Then
                If radioLR1.Checked Then
                    .comune_residenza = txtLuogoResidenza.Text
                    .provincia_residenza = txtProvResidenza.Text
                    .stato_residenza = UCase(radioLR1.Text)
                Else
                    .comune_residenza = ""
                    .provincia_residenza = ""
                    .stato_residenza = txtLuogoResidenza.Text
                End If
                .indirizzo = txtIndirizzo.Text
                .tipo_documento = txtTipoDoc.Text
                .numero_documento = txtNumeroDoc.Text
                .luogo_rilascio_documento = txtLuogoRDoc.Text
                .provincia_rilascio_documento = txtProvRDoc.Text
            Else
                .comune_residenza = ""
                .provincia_residenza = ""
                .stato_residenza = ""
                .indirizzo = ""
                .tipo_documento = ""
                .numero_documento = ""
                .luogo_rilascio_documento = ""
                .provincia_rilascio_documento = ""
            End If

        End With





    End Sub

    ''' <summary>
    ''' Restores the controls from the snapshot. A stato value that matches the uppercased caption
    ''' of the first radio selects Italy; any other value, including an empty one, goes in the place
    ''' box with the second radio selected.
    ''' </summary>
    Private Sub CaricaDaVt()

        With Me.vtAlloggiati

            idCorrente = idCliente
            cmbTipoAlloggiato.Text = .tipo_alloggiato

            txtNome.Text = .nome
            txtCognome.Text = .cognome
            If .sesso = "M" Then
                radioSessoM.Checked = True
            Else
                radioSessoF.Checked = True
            End If
            dtDataNascita.Value = .data_nascita
            txtCittadinanza.Text = .cittadinanza
            If .stato_nascita = UCase(radioLN1.Text) Then
                txtLuogoNascita.Text = .comune_nascita
                txtProvNascita.Text = .provincia_nascita
                radioLN1.Checked = True
            Else
                txtLuogoNascita.Text = .stato_nascita
                txtProvNascita.Text = ""
                radioLN2.Checked = True
            End If

            If .stato_residenza = UCase(radioLR1.Text) Then
                txtLuogoResidenza.Text = .comune_residenza
                txtProvResidenza.Text = .provincia_residenza
                radioLR1.Checked = True
            Else
                txtLuogoResidenza.Text = .stato_residenza
                txtProvResidenza.Text = ""
                radioLR2.Checked = True
            End If

            txtIndirizzo.Text = .indirizzo
            txtTipoDoc.Text = .tipo_documento
            txtNumeroDoc.Text = .numero_documento
            txtLuogoRDoc.Text = .luogo_rilascio_documento
            txtProvRDoc.Text = .provincia_rilascio_documento


        End With
    End Sub

    ''' <summary>
    ''' Cancel empties the boxes and the snapshot and sets idUnico to 0, so the first visualizza
    ''' returns 0.
    ''' </summary>
    Private Sub cmdAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles cmdRicercaAnnulla.Click
        PulisciControlli()
        SalvaInVt()
        idUnico = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the controls to the values captured when the dialog opened.
    ''' </summary>
    Private Sub cmdRipristina_Click(sender As System.Object, e As System.EventArgs) Handles cmdSceltaRipristina.Click
        CaricaDaVt()
    End Sub

    Private Sub cmdInserisci_Click(sender As System.Object, e As System.EventArgs) Handles cmdRicercaInserisci.Click

        InserisciOspite()
    End Sub

    ''' <summary>
    ''' Order matters: SalvaNuovoCliente sets idCliente to the customer key before SalvaInVt and
    ''' SalvaAlloggiato write that key into the registration row. Accompanying guests of an existing
    ''' customer skip the customer write. If validation fails nothing is saved and the form stays
    ''' open.
    ''' </summary>
    Private Sub InserisciOspite()
        If isTuttoOk() Then
            If bNuovoCliente Or statoCorrente = tipoOspite.ALLOGGIATO Then
                SalvaNuovoCliente()
            End If
            SalvaInVt()
            SalvaAlloggiato()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Main-guest mode shows the residence and document panel and hides the capo labels; the other
    ''' mode does the reverse. Both modes clear all boxes.
    ''' </summary>
    Private Sub ImpostaXInserimentoDati(bAlloggiato As Boolean)


        panAlloggiati.Visible = bAlloggiato
        lblCapo.Visible = Not bAlloggiato
        lblOspiteDi.Visible = Not bAlloggiato
        PulisciControlli()

    End Sub

    ''' <summary>
    ''' Adds or updates the tblClienti row, then reads back cod_cli by name, surname and document
    ''' number. When several rows match, the key of the first row returned is used.
    ''' </summary>
    Private Sub SalvaNuovoCliente()

        Dim strsql As String = "Select * from tblClienti"


        If bNuovoCliente Then
            apriConnessione(strsql, False)
            rs.AddNew()
        Else
            strsql = strsql & " where cod_cli=" & idCliente
            apriConnessione(strsql, False)
        End If

        rs!Cognome.Value = txtCognome.Text
        rs!Nome.Value = txtNome.Text
        If bNuovoCliente Then
            ' The registration date is set only on a new customer, so edits keep the existing one.
            rs!DataIscrizione.Value = Date.Today.ToShortDateString
        End If

        rs!indirizzo.Value = txtIndirizzo.Text
        rs!citta.Value = txtLuogoResidenza.Text
        rs!provincia.Value = txtProvResidenza.Text
        rs!ndoc.Value = txtNumeroDoc.Text

        rs.Update()

        strsql = "Select cod_cli from tblClienti where " &
                                 " nome='" & getStringaXSql(txtNome.Text) & "' " &
                                 " AND cognome='" & getStringaXSql(txtCognome.Text) & "' " &
                                 " AND ndoc='" & getStringaXSql(txtNumeroDoc.Text) & "'"


        apriConnessione(strsql, False)
        idCliente = rs.Fields.Item(0).Value

        chiudiConnessione(False)
    End Sub
    ''' <summary>
    ''' Writes the snapshot into the registration table by column position, so the values must
    ''' follow the table's column order 1 to 19; field 0 is never written. A given id with no
    ''' matching row falls back to adding a row.
    ''' </summary>
    Private Sub SalvaAlloggiato()

        With Me.vtAlloggiati

            Dim strSql As String = "Select * from tblAlloggiatiSchedeAlloggiati "

            If idUnico = 0 Then
                apriConnessione(strSql, False)
                rs.AddNew()
            Else
                strSql = strSql & " where id=" & idUnico
                apriConnessione(strSql, False)
                If rs.EOF Then
                    rs.AddNew()
                End If
            End If


            rs.Fields.Item(1).Value = idCliente
            rs.Fields.Item(2).Value = .tipo_alloggiato
            rs.Fields.Item(3).Value = .cognome
            rs.Fields.Item(4).Value = .nome
            rs.Fields.Item(5).Value = .sesso
            rs.Fields.Item(6).Value = .data_nascita
            rs.Fields.Item(7).Value = .comune_nascita
            rs.Fields.Item(8).Value = .provincia_nascita
            rs.Fields.Item(9).Value = .stato_nascita
            rs.Fields.Item(10).Value = .cittadinanza
            ' Column 19 records whether residence and document data were written. When
            ' stato_residenza is empty, an existing row keeps whatever those columns already held.
            If .stato_residenza <> "" Then
                rs.Fields.Item(11).Value = .comune_residenza
                rs.Fields.Item(12).Value = .provincia_residenza
                rs.Fields.Item(13).Value = .stato_residenza
                rs.Fields.Item(14).Value = .indirizzo
                rs.Fields.Item(15).Value = .tipo_documento
                rs.Fields.Item(16).Value = .numero_documento
                rs.Fields.Item(17).Value = .luogo_rilascio_documento
                rs.Fields.Item(18).Value = .provincia_rilascio_documento

                rs.Fields.Item(19).Value = True
            Else
                rs.Fields.Item(19).Value = False
            End If

            rs.Update()

            ' Reads back the row id by customer, type, name, surname and birth date. The date is
            ' concatenated in its default string form, and the first matching row gives idUnico,
            ' which visualizza returns.
            strSql = "Select id from tblAlloggiatiSchedeAlloggiati where " &
                                    " idcliente=" & idCliente &
                             " AND tipo_alloggiato='" & getStringaXSql(.tipo_alloggiato) & "' " &
                                     " AND nome='" & getStringaXSql(.nome) & "' " &
                                     " AND cognome='" & getStringaXSql(.cognome) & "' " &
                                     " AND data_nascita='" & .data_nascita & "'"


            apriConnessione(strSql, False)
            idUnico = rs.Fields.Item(0).Value

        End With
    End Sub


    ''' <summary>
    ''' Tells whether an empty box may pass validation. Only the place and province pairs can be
    ''' empty, and only when the abroad radio is chosen and the place box is filled. For example,
    ''' birth abroad with place "FRANCIA" and an empty province returns True for the province box.
    ''' Every other box returns False.
    ''' </summary>
    Private Function isPermesso(ctl As Control) As Boolean
        Select Case ctl.Name
            Case txtLuogoNascita.Name, txtProvNascita.Name

                If radioLN1.Checked Then
                    Return False
                Else
                    If txtLuogoNascita.Text = "" Then
                        Return False
                    Else
                        Return True
                    End If
                End If
            Case txtLuogoResidenza.Name, txtProvResidenza.Name
                If radioLR1.Checked Then
                    Return False
                Else
                    If txtLuogoResidenza.Text = "" Then
                        Return False
                    Else
                        Return True
                    End If
                End If
            Case txtLuogoRDoc.Name, txtProvRDoc.Name
                If radioLD1.Checked Then
                    Return False
                Else
                    If txtLuogoRDoc.Text = "" Then
                        Return False
                    Else
                        Return True
                    End If
                End If

            Case Else
                Return False
        End Select
    End Function
    ''' <summary>
    ''' Checks each box whose name starts with txt, first in panComune and then, for main guests
    ''' only, in panAlloggiati, where the address may stay empty. The first empty box that
    ''' isPermesso does not allow turns red, a message says the field is required, and the check
    ''' stops. Boxes checked before it are set back to white.
    ''' </summary>
    Private Function isTuttoOk() As Boolean
        Dim ctl As Control

        For Each ctl In panComune.Controls


            If Mid(ctl.Name, 1, 3) = "txt" Then
                If Trim(ctl.Text) = "" Then
                    If Not isPermesso(ctl) Then
                        ctl.BackColor = Color.Red
                        MsgBox("Il campo evidenziato è obbligatorio! Compilare il campo e riprovare.", MsgBoxStyle.Critical, "")
                        Return False
                    Else
                        ctl.BackColor = Color.White
                    End If

                Else
                    ctl.BackColor = Color.White
                End If
            End If

        Next ctl
        If statoCorrente = tipoOspite.ALLOGGIATO Then
            For Each ctl In panAlloggiati.Controls


                If Mid(ctl.Name, 1, 3) = "txt" Then
                    If Trim(ctl.Text) = "" Then
                        If ctl.Name <> txtIndirizzo.Name Then
                            If Not isPermesso(ctl) Then
                                ctl.BackColor = Color.Red
                                MsgBox("Il campo evidenziato è obbligatorio! Compilare il campo e riprovare.", MsgBoxStyle.Critical, "")
                                Return False
                            Else
                                ctl.BackColor = Color.White
                            End If

                        End If
                    Else
                        ctl.BackColor = Color.White
                    End If
                End If

            Next ctl
        End If

        Return True
    End Function


    Private Sub cmdRicercaCitt_Click(sender As System.Object, e As System.EventArgs) Handles cmdRicercaCitt.Click
        CercaCittadinanza()
    End Sub
    Private Sub cmdCittItalia_Click(sender As System.Object, e As System.EventArgs) Handles cmdCittItalia.Click
        InserisciCittadinanzaItaliana()
    End Sub

    Private Sub cmdRicercaTipoDoc_Click(sender As System.Object, e As System.EventArgs) Handles cmdRicercaTipoDoc.Click
        CercaTipoDocumento()
    End Sub

    Private Sub cmdRicercaLNascita_Click(sender As System.Object, e As System.EventArgs) Handles cmdRicercaLNascita.Click
        VisualizzaRicercaComune(mdlAlloggiato.tipoRicerca.LUOGO_DI_NASCITA, IIf(radioLN1.Checked, mdlAlloggiato.tipoLuogo.ITALIA, mdlAlloggiato.tipoLuogo.ESTERO), txtLuogoNascita, txtProvNascita)
    End Sub

    Private Sub cmdRicercaLResid_Click(sender As System.Object, e As System.EventArgs) Handles cmdRicercaLResid.Click
        VisualizzaRicercaComune(mdlAlloggiato.tipoRicerca.LUOGO_DI_RESIDENZA, IIf(radioLR1.Checked, mdlAlloggiato.tipoLuogo.ITALIA, mdlAlloggiato.tipoLuogo.ESTERO), txtLuogoResidenza, txtProvResidenza)
    End Sub

    Private Sub cmdRicercaLDoc_Click(sender As System.Object, e As System.EventArgs) Handles cmdRicercaLDoc.Click
        VisualizzaRicercaComune(mdlAlloggiato.tipoRicerca.LUOGO_DI_RILASCIO_DEL_DOCUMENTO, IIf(radioLD1.Checked, mdlAlloggiato.tipoLuogo.ITALIA, mdlAlloggiato.tipoLuogo.ESTERO), txtLuogoRDoc, txtProvRDoc)

    End Sub
    ''' <summary>
    ''' Fills the citizenship with ITALIA and stores its idstato in the Tag. The lookup runs on the
    ''' general connection string, and the previous string is put back afterwards.
    ''' </summary>
    Private Sub InserisciCittadinanzaItaliana()

        txtCittadinanza.Text = "ITALIA"

        Dim strConnPrecedente As String = strConn
        strConn = objConnessioni.strConnGenerale

        CercaDatoInDB(txtCittadinanza, "Select idstato from stati where stato='" & getStringaXSql(txtCittadinanza.Text) & "'")

        strConn = strConnPrecedente

    End Sub


    ''' <summary>
    ''' Citizenship chosen in frmRicerca. Its idstato from stati goes in the Tag, or the Tag is
    ''' emptied if no state has that name.
    ''' </summary>
    Private Sub CercaCittadinanza()

        txtCittadinanza.Text = VisualizzaRicercaAltro(mdlAlloggiato.tipoRicerca.CITTADINANZA, mdlAlloggiato.tipoLuogo.ITALIA)
        CercaDatoInDB(txtCittadinanza, "Select idstato from stati where stato='" & getStringaXSql(txtCittadinanza.Text) & "'")
    End Sub

    Private Sub CercaTipoDocumento()


        txtTipoDoc.Text = VisualizzaRicercaAltro(mdlAlloggiato.tipoRicerca.TIPO_DI_DOCUMENTO, mdlAlloggiato.tipoLuogo.ITALIA)
        CercaDatoInDB(txtTipoDoc, "Select idstato from stati where stato='" & getStringaXSql(txtTipoDoc.Text) & "'")

    End Sub

    Private Function VisualizzaRicercaAltro(strTipoRicerca As mdlAlloggiato.tipoRicerca, strTipoLuogo As mdlAlloggiato.tipoLuogo) As String

        Dim frmF As New frmRicerca

        Return frmF.visualizza(strTipoRicerca, strTipoLuogo)

    End Function
    ''' <summary>
    ''' Puts the frmRicerca choice in the place box, then looks it up in Comuni. The idcomune goes
    ''' in the box's Tag and prov is copied into the province box; a name that is not found empties
    ''' the province.
    ''' </summary>
    Private Sub VisualizzaRicercaComune(strTipoRicerca As mdlAlloggiato.tipoRicerca, strTipoLuogo As mdlAlloggiato.tipoLuogo, txtCom As TextBox, txtProv As TextBox)


        Dim frmF As New frmRicerca

        txtCom.Text = frmF.visualizza(strTipoRicerca, strTipoLuogo)

        CercaDatoInDB(txtCom, "Select idcomune,prov from Comuni where comune='" & getStringaXSql(txtCom.Text) & "'", txtProv)

    End Sub

    ''' <summary>
    ''' Runs strsql for the box text. The first column goes to the Tag and, when a second box is
    ''' given, the second column goes to its text. No match sets an empty Tag and empties the second
    ''' box. An empty box text skips the query and leaves the Tag as it was.
    ''' </summary>
    Private Sub CercaDatoInDB(txt As TextBox, strsql As String, Optional txtAltroDato As TextBox = Nothing)

        If txt.Text <> "" Then
            With txt
                If Not bRsEOF(strsql, False) Then
                    .Tag = rs.Fields.Item(0).Value
                    If txtAltroDato IsNot Nothing Then
                        txtAltroDato.Text = rs.Fields.Item(1).Value
                    End If
                    chiudiConnessione(False)
                Else
                    .Tag = ""
                    If txtAltroDato IsNot Nothing Then
                        txtAltroDato.Text = ""
                    End If

                End If

            End With
        End If

    End Sub

    ''' <summary>
    ''' Empties every box whose name starts with txt in both panels, then reloads the type combo so
    ''' the first allowed type is selected.
    ''' </summary>
    Private Sub PulisciControlli()
        Dim ctl As Control

        For Each ctl In panComune.Controls
            If Mid(ctl.Name, 1, 3) = "txt" Then
                ctl.Text = ""
            End If
        Next ctl
        For Each ctl In panAlloggiati.Controls
            If Mid(ctl.Name, 1, 3) = "txt" Then
                ctl.Text = ""
            End If
        Next ctl
        idCorrente = idCliente
        CaricaCombo()
    End Sub

    ''' <summary>
    ''' Loads the alloggiato types with some codes left out: main guests cannot pick 19 or 20, and
    ''' other guests cannot pick 16 to 18. It sets strConn to the general connection string and
    ''' leaves it there.
    ''' </summary>
    Private Sub CaricaCombo()


        strConn = objConnessioni.strConnGenerale


        With Me.cmbTipoAlloggiato

            Dim getSql As String = "Select idtipo_alloggiato,tipo_alloggiato from Codici_TipoAlloggiato where "

            Dim idInizio As Integer, idFine As Integer

            If statoCorrente = mdlAlloggiato.tipoOspite.ALLOGGIATO Then
                idInizio = 19
                idFine = 20

            Else
                idInizio = 16
                idFine = 18
            End If
            For i As Integer = idInizio To idFine
                ' For main guests the loop builds "idtipo_alloggiato <> '19' and
                ' idtipo_alloggiato <> '20' and ". The trailing "and " is four characters, the
                ' count passed to getStringaSenzaFinale.
                getSql = getSql & " idtipo_alloggiato <> '" & i & "' and "
            Next

            getSql = getStringaSenzaFinale(getSql, 4)


            getSql = getSql & " order by idtipo_alloggiato"
            VisualizzaInCombo(Me.cmbTipoAlloggiato, getSql, "tipo_alloggiato", Nothing)

            ' An empty result leaves the combo with no selection.
            If .Items.Count > 0 Then
                .SelectedIndex = 0
            End If
        End With


    End Sub

    ''' <summary>
    ''' The document number is turned to upper case when the user leaves the box.
    ''' </summary>
    Private Sub txtNumeroDoc_Leave(sender As Object, e As EventArgs) Handles txtNumeroDoc.Leave
        txtNumeroDoc.Text = UCase(txtNumeroDoc.Text)
    End Sub


End Class
