' Shows and edits one customer or employee record in a modal form, with the mode held in nApertura
' deciding which table, photo folder and personal-field table are used. visualizza is the entry
' point: it resets state, calls InizializzaFormXTipoApertura to set tblApertura and
' strTblCampiPersonali, fills the combos, loads a first record with caricaDatiCliente and then
' blocks in ShowDialog. Every query goes through shared helpers (bRsEOF, apriConnessione,
' chiudiConnessione) that leave their result in the shared recordset rs, which the caller then
' reads field by field. Table names must therefore be set before any loading method runs.
Option Strict Off
Option Explicit On
Imports ADODB
Imports System.Drawing

Partial Friend Class frmClienteDip
    Inherits System.Windows.Forms.Form

#Region "Notifiche Impronte"
    ''' <summary>
    ''' Restores the picture box to the size saved in visualizza before switching layout, so a
    ''' zoomed photo is laid out again from the original box size.
    ''' </summary>
    Private Sub chkAdatta_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAdatta.CheckStateChanged

        ' Change events raised while the form is not yet on screen do nothing, so the saved sizes
        ' are only applied once the dialog is showing.
        If Me.Visible Then
            ' Ingombro la foto da destra, lasciando invariata quella a sinistra.
            imgFoto.Height = CInt(hFoto)
            'Se lo facessi da entrambi i lati, la foto sinistra resterebbe nascosta 
            imgFoto.Width = CInt(wFoto)
            ' Unchecked converts to False; Checked and Indeterminate both convert to True, so both
            ' give the zoomed layout.
            If CBool(chkAdatta.CheckState) Then
                imgFoto.BackgroundImageLayout = ImageLayout.Zoom
            Else
                imgFoto.BackgroundImageLayout = ImageLayout.None
            End If
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Bound to the search text box, so each key release in it re-runs RicercaEPrecarica(False).
    ''' </summary>
    Private Sub cmbRicerca_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtRicerca.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 moves the modifier bits down, for example Shift gives 1,
        ' Control 2 and Alt 4.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        RicercaEPrecarica(False)

    End Sub

    ''' <summary>
    ''' Queries the current table by cod_cli, copies the row from rs into the controls, then loads
    ''' the photo, the latest certificate date and the personal fields; if no row matches, the form
    ''' is cleared instead.
    ''' </summary>
    Private Sub caricaDatiCliente(ByVal id As Long)
        'NOTA: nel cliente è possibile caricare qualsiasi campo in qualsiasi momento 
        'ecco perché non abbiamo controllo di versione ma solo del campo base
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' Lets the wait cursor appear before the query blocks the UI thread.
        System.Windows.Forms.Application.DoEvents()

        Dim strSql As String
        strSql = "Select * from " & tblApertura & " where cod_cli = " & id


        If Not bRsEOF(strSql, False) Then
            Dim strPathFotoOrig As String
            ' IIf evaluates both folder properties and then picks one by mode; the stored photo
            ' value is later appended to this folder.
            strPathFotoOrig = IIf(nApertura = tipoApertura.Clienti, objConnessioni.pathFotoClienti, objConnessioni.pathFotoDipendenti)




            ' cod_cli, nome, dataiscrizione, data_prima_iscrizione and cancellato are read without
            ' Nullo, so a NULL in one of them fails the assignment.
            txtCodice.Text = rs.Fields("cod_cli").Value
            cmbCognome.Text = Nullo(rs.Fields("cognome"))
            cmbNome.Text = rs.Fields("nome").Value
            txttel.Text = Nullo(rs.Fields("telefono"))
            ' txtPathFoto is a string field here, holding the photo name relative to the folder
            ' rather than a full path.
            txtPathFoto = Nullo(rs.Fields("foto"))

            dtIscrizione.Value = rs.Fields("dataiscrizione").Value

            ' Only the field for the current mode is loaded; the other mode's control keeps
            ' whatever text it had.
            Select Case nApertura
                Case tipoApertura.Clienti
                    txtPIva.Text = Nullo(rs.Fields("piva"))

                Case tipoApertura.Dipendenti
                    cmbQualifica.Text = Nullo(rs.Fields("qualifica"))
            End Select

            dtPrimaIscrizione.Value = rs.Fields("data_prima_iscrizione").Value

            txtcell.Text = Nullo(rs.Fields("cellulare"))
            txtfax.Text = Nullo(rs.Fields("fax"))
            txtCodFisc.Text = Nullo(rs.Fields("codfis"))


            ' The visible text holds idtemplate, while the Tag carries idimpronta alongside it.
            txtIDImpronta.Text = Nullo(rs.Fields("idtemplate"))
            txtIDImpronta.Tag = Nullo(rs.Fields("idimpronta"))

            txtDocumento.Text = Nullo(rs.Fields("ndoc"))
            txtemail.Text = Nullo(rs.Fields("email"))
            txtIndirizzo.Text = Nullo(rs.Fields("indirizzo"))
            txtcitta.Text = Nullo(rs.Fields("citta"))
            txtprov.Text = Nullo(rs.Fields("provincia"))
            txtcap.Text = Nullo(rs.Fields("cap"))
            txtnote.Text = Nullo(rs.Fields("note"))
            lblEliminato.Visible = rs.Fields("cancellato").Value

            ' And evaluates both sides; with an empty photo name FileExists tests the bare folder,
            ' and the second condition then rejects it.
            If FileExists(strPathFotoOrig & txtPathFoto) And txtPathFoto <> "" Then
                ' Loading from an in-memory copy of the bytes keeps the file on disk unlocked, so
                ' it can be replaced while shown.
                imgFoto.BackgroundImage = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strPathFotoOrig & txtPathFoto)))
                lblPathFoto = strPathFotoOrig & txtPathFoto
            Else
                imgFoto.BackgroundImage = getIconaNoImmagine()
                lblPathFoto = ""
            End If


            ' bCert, not dtDataCert.Visible: the picker reads as hidden until the form is shown,
            ' as it is not yet when visualizza loads the first record.
            If bCert Then
                ' The most recently presented certificate comes first and is the one shown.
                If Not bRsEOF("Select * from tblCertificati where cod_cli=" & id & " order by data_presentazione desc,ora_presentazione desc", False) Then

                    ' rs now holds the certificate query, ordered newest first, so the first row
                    ' supplies the date.
                    dtDataCert.Value = rs.Fields("data_cert").Value
                    dtDataCert.Checked = True
                    chiudiConnessione(False)
                Else
                    ' With no certificate the picker is unchecked and set to the current time.
                    dtDataCert.Value = Now
                    dtDataCert.Checked = False
                End If
            End If


            'CAMPI PERSONALI
            CaricaCampiPersonali(id)
        Else
            ' The empty code makes CaricaCampiPersonali list the personal columns with blank
            ' values.
            pulisciForm()
            CaricaCampiPersonali("")
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the photo at strPath, or the placeholder icon when the path is empty or the file is
    ''' missing. Unlike caricaDatiCliente, it stores the full path in txtPathFoto.
    ''' </summary>
    Private Sub ImpostaPicFoto(Optional ByVal strPath As String = "")
        With imgFoto
            If strPath = "" Then
                .BackgroundImage = getIconaNoImmagine()
                txtPathFoto = ""
                lblPathFoto = ""
            ElseIf FileExists(strPath) Then
                ' Image.FromFile keeps the file open for as long as the image is in use.
                .BackgroundImage = System.Drawing.Image.FromFile(strPath)
                txtPathFoto = strPath
                lblPathFoto = strPath
            Else
                .BackgroundImage = getIconaNoImmagine()
                txtPathFoto = ""
                lblPathFoto = ""
            End If
        End With
    End Sub

    ''' <summary>
    ''' A Nothing image is ignored, leaving the current photo and paths unchanged.
    ''' </summary>
    Private Sub ImpostaPicFoto(ByVal img As System.Drawing.Image, ByVal strPath As String)
        With imgFoto
            If Not img Is Nothing Then
                .BackgroundImage = img
                txtPathFoto = strPath
                lblPathFoto = strPath
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens a file picker that starts in the current mode's photo folder and shows the chosen file
    ''' through ImpostaPicFoto.
    ''' </summary>
    Private Sub SfogliaFoto()
        Dim myOpenFileDialog As New OpenFileDialog()
        With myOpenFileDialog
            .Title = "Seleziona la foto da importare"
            ' Each filter entry is description|patterns, and the patterns are separated by
            ' semicolons.
            .Filter = "Formati di immagine supportati (*.bmp,*.wmf,*.emf,*.jpeg,*.jpg,*.gif)|*.bmp;*.wmf;*.emf;*.jpeg;*.jpg;*.gif"

            Select Case nApertura
                Case tipoApertura.Clienti
                    .InitialDirectory = objConnessioni.pathFotoClienti
                Case tipoApertura.Dipendenti
                    .InitialDirectory = objConnessioni.pathFotoDipendenti
            End Select

            ' Cancelling keeps the current photo.
            If .ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            Else
                ImpostaPicFoto(.FileName)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Any key released on the form marks the record as being edited; visualizza resets this flag
    ''' to False.
    ''' </summary>
    Private Sub frmClienteDip_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        bInModifica = True

    End Sub


    ''' <summary>
    ''' Sets paths, captions and background, then docks the personal-fields panel to fill its
    ''' container.
    ''' </summary>
    Private Sub frmClienteDip_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        SettaPathIniCalrara()
        impostaCaptionOggetti()
        impostaSfondo(Me, String.Empty)

        panCampiPersonali.Dock = DockStyle.Fill

    End Sub
    ''' <summary>
    ''' Shows or hides each toolbar button by looking it up by Name in the Items collection;
    ''' bSeleziona drives the separate select button outside the toolbar.
    ''' </summary>
    Private Sub AbilitaVociMenu(ByVal bNuovo As Boolean, ByVal bSalva As Boolean, ByVal bAnnulla As Boolean, ByVal bElimina As Boolean, ByVal bPrenota As Boolean, _
                                ByVal bStorico As Boolean, ByVal bSeleziona As Boolean, ByVal bScheda As Boolean, ByVal bStampaTutti As Boolean, ByVal bChiudi As Boolean)

        With Toolbar1.Items
            .Item(_Toolbar1_Button1.Name).Visible = bNuovo
            .Item(_Toolbar1_Button3.Name).Visible = bSalva
            .Item(_Toolbar1_Button4.Name).Visible = bAnnulla
            .Item(_Toolbar1_Button5.Name).Visible = bElimina
            .Item(_Toolbar1_Button6.Name).Visible = bPrenota
            .Item(_Toolbar1_Button7.Name).Visible = bStorico
            .Item(_Toolbar1_Button8.Name).Visible = bScheda
            .Item(ToolStripButton5.Name).Visible = bStampaTutti
            .Item(_Toolbar1_Button9.Name).Visible = bChiudi
        End With

        btnRicercaSelezionaCliente.Visible = bSeleziona
    End Sub

    ''' <summary>
    ''' Sets the tables, captions, visible fields and toolbar for the current mode; caricaCombo and
    ''' caricaDatiCliente depend on the table names it assigns.
    ''' </summary>
    Private Sub InizializzaFormXTipoApertura(ByVal bVisibile As Boolean, ByVal bCertificato As Boolean)
        'se è una ricerca non mostro le voci di menu che mi permetteranno 
        'false visualizzo la ricerca
        Dim strNominativo As String
        Dim strNominativoPlurale As String
        strNominativo = ""
        strNominativoPlurale = ""

        Select Case nApertura
            Case tipoApertura.Clienti
                strNominativo = "cliente"
                strNominativoPlurale = "clienti"
                tblApertura = "tblClienti"
                strTblCampiPersonali = "tblCampiPersonaliClienti"
                lblData.Text = "Rinnovo iscrizione: "

                panQualifica.Visible = False
                txtPIva.Visible = True
                lblPiva.Visible = True
                ' In normal mode (bVisibile True) every client button is shown; in search mode
                ' delete, prenota, history, scheda and print-all are hidden and the select button
                ' appears.
                AbilitaVociMenu(True, True, True, bVisibile, bVisibile, bVisibile, Not bVisibile, bVisibile, bVisibile, True)

                bCertificato = True

                ' bCertificato has just been set to True, so IsNothing returns False and clients
                ' always get the certificate picker with bCert True.
                If IsNothing(bCertificato) Then
                    lblDataCert.Visible = False
                    dtDataCert.Visible = False
                    bCert = False
                Else
                    lblDataCert.Visible = True
                    dtDataCert.Visible = True
                    dtDataCert.Value = Now
                    dtDataCert.Checked = False
                    bCert = True
                End If

            Case tipoApertura.Dipendenti
                strNominativo = "dipendente"
                strNominativoPlurale = "dipendenti"
                tblApertura = "tblDipendenti"
                strTblCampiPersonali = "tblCampiPersonaliDipendenti"
                lblData.Text = "Data assunzione: "

                panQualifica.Visible = True
                txtPIva.Visible = False
                lblPiva.Visible = False
                ' Employees never get the prenota, history or scheda buttons, whatever the mode.
                AbilitaVociMenu(True, True, True, bVisibile, False, False, Not bVisibile, False, bVisibile, True)

                lblDataCert.Visible = False
                dtDataCert.Visible = False
                bCert = False
        End Select

        ' Captions are built from the singular and plural nouns chosen above, for example "Cod.
        ' cliente:" and the title "CLIENTI".
        lblCodice.Text = "Cod. " & strNominativo & ":"
        Me.Text = strNominativoPlurale.ToUpper
        fraRicerca.Text = "Ricerca " & strNominativoPlurale & ":"

        cmdPulisciCodImpronta.Text = "Rimuovi impronta dal " & strNominativo
        ToolStripButton9.Text = "Rimuovi foto dal " & strNominativo
        _Toolbar1_Button1.Text = "Nuovo " & strNominativo
        lblIDImpronta.Text = "Impronta " & strNominativo & ":"


    End Sub

    ''' <summary>
    ''' Prepares the form for the given mode, loads record id (or code 1), shows it modally and
    ''' returns nIdSelezionato once it closes. The steps run in a fixed order because later ones
    ''' read tables and sizes set by earlier ones.
    ''' </summary>
    Public Function visualizza(ByRef tipo As tipoApertura, Optional ByRef bRicerca As Object = Nothing,
            Optional ByRef bCertificato As Object = Nothing,
            Optional ByRef id As String = "") As Object


        nApertura = tipo
        setNomePC()

        ' The webcam snapshot path lies under the user's roaming application-data folder.
        pathImmaginiCam = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\CALRARA\DATA\IMG\CAM\Immagine.bmp"

        bControllaUltimaImmagine = True

        id_segnalato = ""

        ' The webcam tool is enabled only when that executable sits in the application's startup
        ' folder.
        toolWebcam.Enabled = FileExists(Application.StartupPath & "\TelleLix.exe")


        bInModifica = False

        getImpostazioni()

        pulisciForm()

        Dim bVisibile As Boolean
        ' Passing no bRicerca means normal editing; any value, even False, switches the form to
        ' search mode.
        bVisibile = IsNothing(bRicerca)

        InizializzaFormXTipoApertura(bVisibile, bCertificato)

        bNew = False
        bMod = False

        caricaCombo()


        ' Fingerprint features are switched on only when the installation flags them, which also
        ' opens the notification connection.
        If objInstallazioni.IMPRONTE Then
            panNuovaImpronta.Visible = True
            ApriConnessioneNotifiche(True)
            panIngresso.Enabled = True

        Else
            panIngresso.Enabled = False

        End If

        timerNotifiche.Stop()

        timerNotifiche.Enabled = False

        ' The picture box size is saved as strings before display and is converted back with CInt
        ' in chkAdatta.
        wFoto = CStr(imgFoto.Width)
        hFoto = CStr(imgFoto.Height)

        inizializzaGrigliaElenco()

        If Not String.IsNullOrEmpty(id) Then
            caricaDatiCliente(id)
        Else
            ' With no id, code 1 is loaded; if no row has that code, caricaDatiCliente clears the
            ' form.
            caricaDatiCliente(1)
        End If

        Me.BringToFront()
        ' Blocks until the dialog closes; the cleanup and the return value come after.
        ShowDialog()

        eliminaUltimeFoto()
        Return nIdSelezionato
    End Function

    ''' <summary>
    ''' Fills the personal-fields list for one code, with one item per column of the personal table,
    ''' skipping cod_cli.
    ''' </summary>
    Private Sub CaricaCampiPersonali(ByVal codcliente As String)
        txtCampoPersonale.ReadOnly = True
        txtCampoPersonale.Text = String.Empty
        txtValoreCampoPersonale.Text = String.Empty
        txtNuovoCampoPersonale.Text = String.Empty
        txtNuovoCampoPersonale.Tag = String.Empty

        Dim campopersonale As String
        Dim strSql As String
        Dim itmCampiPersonali As ListViewItem
        Dim i As Integer

        With lstCampiPersonali
            .Items.Clear()
            strSql = "Select * from " & strTblCampiPersonali
            ' With an empty or non-numeric code there is no filter, so the list still gets one
            ' item per personal column when no record is loaded; its values are then left empty.
            If codcliente <> "" AndAlso IsNumeric(codcliente) Then
                strSql = strSql & " where cod_cli=" & codcliente
            End If


            apriConnessione(strSql, False)

            ' One list item is built per column of the current record, not per row; with no record
            ' (a person whose personal fields were never saved) or no code the values are empty.
            For i = 0 To rs.Fields.Count - 1
                Select Case rs.Fields(i).Name.ToLower
                    Case "cod_cli"
                        'non faccio mostrare la prima colonna
                    Case Else

                        itmCampiPersonali = New ListViewItem

                        ' The column name becomes a caption, for example p_data_visita becomes
                        ' DATA VISITA.
                        campopersonale = rs.Fields(i).Name.Replace("p_", "").Replace("_", Space(1)).ToUpper
                        itmCampiPersonali.Text = campopersonale
                        ' The value stays blank when the query found no row or the code is not
                        ' numeric.
                        itmCampiPersonali.SubItems.Add(If(rs.EOF OrElse Not IsNumeric(codcliente), "", Nullo(rs.Fields(i))))
                        ' The raw column name is kept in the Tag, since the caption cannot be
                        ' mapped back to it reliably.
                        itmCampiPersonali.Tag = rs.Fields(i).Name
                        .Items.Add(itmCampiPersonali)
                End Select
            Next
            chiudiConnessione(False)
        End With
    End Sub

    ''' <summary>
    ''' Builds the search filter combos; the qualifica list is loaded only for employees, and the
    ''' filter defaults to index 1, "Solo tra registrati".
    ''' </summary>
    Private Sub caricaCombo()
        Dim strNominativoPlurale As String
        strNominativoPlurale = ""

        Select Case nApertura
            Case tipoApertura.Clienti
                strNominativoPlurale = "clienti"

            Case tipoApertura.Dipendenti
                CaricaComboQualifica()
                strNominativoPlurale = "dipendenti"
        End Select

        CaricaComboCampi()

        With cmbFiltroRicerca
            .Items.Clear()
            .Items.Add("Tra tutti i " & strNominativoPlurale)
            .Items.Add("Solo tra registrati")
            .Items.Add("Solo tra eliminati")
            .SelectedIndex = 1
        End With
    End Sub

    ''' <summary>
    ''' Lists every column of the main table through getStrUtenteDaCampo, then the personal columns
    ''' as captions, and keeps only one entry per caption.
    ''' </summary>
    Private Sub CaricaComboCampi()
        Dim campopersonale As String
        Dim strSql As String
        Dim i As Integer
        Dim ultimo As Integer

        With cmbFiltroCampi
            strSql = ""
            .Items.Clear()
            strSql = "Select * from " & tblApertura
            apriConnessione(strSql, False)

            For Each field As ADODB.Field In rs.Fields
                .Items.Add(getStrUtenteDaCampo(field.Name))
            Next


            strSql = "Select * from " & strTblCampiPersonali
            apriConnessione(strSql, False)
            For Each field As ADODB.Field In rs.Fields
                If field.Name <> "cod_cli" Then
                    campopersonale = field.Name.Replace("p_", "").Replace("_", Space(1)).ToUpper
                    .Items.Add(campopersonale)
                    ' The raw column name is stored against the caption just added.
                    .ItemData(.Items.Count - 1) = field.Name
                End If
            Next


            'se ci sono due campi con lo stesso nome scegliamo quale far vedere 
            '14/05/2012
            i = 0
            ultimo = .Items.Count - 1
            While (ultimo >= 0)
                ' FindStringExact returns the first case-insensitive match. When that is an
                ' earlier duplicate, the earlier entry is removed, so the later one is kept. For
                ' example, NOME, COGNOME, NOME ends as COGNOME, NOME.
                i = cmbFiltroCampi.FindStringExact(.Items(ultimo))
                If i <> ultimo Then
                    cmbFiltroCampi.Items.RemoveAt(i)
                End If
                ultimo -= 1
            End While


            ' FindString matches a case-insensitive prefix; if no item starts with COGNOME it
            ' returns -1 and nothing is selected.
            .SelectedIndex = .FindString("COGNOME")
            chiudiConnessione(False)
        End With
    End Sub


    ''' <summary>
    ''' Fills the qualifica combo with descrizione values in alphabetical order.
    ''' </summary>
    Private Sub CaricaComboQualifica()
        Dim strSql As String
        strSql = "Select * from tblQualifica order by descrizione"
        VisualizzaInCombo(cmbQualifica, strSql, "descrizione", Nothing, "")
    End Sub


    ''' <summary>
    ''' True makes text fields read-only and disables date pickers. Only direct children of the form
    ''' are visited, not controls nested in panels.
    ''' </summary>
    Private Sub AbilitaModifiche(ByRef bMod As Boolean)

        Dim ctl As Control
        For Each ctl In Me.Controls
            If ctl.Name.StartsWith("txt") Or ctl.Name.StartsWith("cmb") Then
                CType(ctl, TextBox).ReadOnly = bMod
            End If
            If ctl.Name.StartsWith("dt") Then
                ctl.Enabled = Not bMod
            End If
        Next ctl

    End Sub


    ''' <summary>
    ''' Moves to the next or previous existing code after the one in txtCodice. For example, with
    ''' codes 3, 7 and 9 and 7 shown, forward finds 9 and backward finds 3; at 9, forward finds
    ''' nothing, so lblID is unchanged and the same record reloads.
    ''' </summary>
    Private Sub avanzamentoDB(ByVal bAvanti As Boolean)

        Dim strSql As String

        If lblID <> "" And IsNumeric(lblID) Then
            strSql = "Select top 1 cod_cli from " & tblApertura & " where cod_cli "
            txtCodice.Text = VuotoNumero(txtCodice.Text)
            ' A non-numeric code counts as 0, so forward reaches the lowest code and backward
            ' finds none.
            If Not IsNumeric(txtCodice.Text) Then txtCodice.Text = 0
            If bAvanti = False Then
                strSql = strSql & " < " & txtCodice.Text & " order by cod_cli desc"
            Else
                strSql = strSql & " > " & txtCodice.Text & " order by cod_cli asc"

            End If

            apriConnessione(strSql, False)
            If Not rs.EOF Then
                lblID = rs.Fields(0).Value
            End If

            caricaDatiCliente(lblID)
        Else
            'se sono qua è perché ho premuto i pulsanti di avanzamento senza 
            'essermi magari posizionata sul db
            If bNew = True Then Exit Sub
            caricaDatiCliente(1)
            lblID = 1
        End If
    End Sub


    ''' <summary>
    ''' Clicking a grid row loads the record whose code sits in column 1 of the selected row, once
    ''' there is a selection, rows and a non-empty first selected cell.
    ''' </summary>
    Private Sub gridElenco_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridElenco.Click


        With gridElenco

            If .SelectedCells.Count = 0 Then
                Exit Sub
            End If
            If .RowCount = 0 Then
                Exit Sub
            End If
            If .SelectedCells(0).Value.ToString = "" Then
                Exit Sub
            End If

            caricaDatiCliente(.Rows(.SelectedCells(0).RowIndex).Cells(1).Value())
        End With

    End Sub

End Class
