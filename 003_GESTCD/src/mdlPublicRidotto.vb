' Holds the program's shared state (logged-in user, database names, map size, colours, opening
' mode) and the startup path. Main starts a single-threaded-apartment thread that initialises
' parameters and opens the client/employee form. getImpostazioni first sets colour defaults and
' then overrides them from config.ini. Helpers keep date pickers and check controls consistent and
' map database column names to display headings and back. Card-association queries work through
' the shared recordset in mdlGenericFunction, so every open must be matched by chiudiConnessione.
' A second module wraps calls into other components, showing any exception as a message and
' returning an empty string.
Imports fgen
Imports ADODB

Module mdlPublicRidotto

    Public Const strAccOccupato As String = " - Accessorio OCCUPATO"
    Public Const strAccLibero As String = " - Accessorio LIBERO"

    Public strIDUtenteLoggato As String
    Public strNomeUtenteLoggato As String
    Public bIsAmministratoreLoggato As Boolean
    Public nPrivilegi As Short

    Public bErroreConnessione As Boolean
    Public nomeDB As String
    Public pathDB As String

    'grandezza (in numero di click) della mappa scarpe
    Public nColonneMappa As Short
    ''' <summary>
    ''' Both map dimensions are set only by getImpostazioni when config.ini exists; an empty key
    ''' gives 25 columns and 5 rows, and without the file they stay at the Short default of 0.
    ''' </summary>
    Public nRigheMappa As Short

    ''' <summary>
    ''' These four colours are reset to their defaults on every getImpostazioni call before any
    ''' value from config.ini is applied.
    ''' </summary>
    Public colorePasserella As Color
    Public coloreBar As Color
    Public coloreCancellaOggetto As Color
    Public coloreSfondo As Color

    Public bUscitaPermessa As Boolean

    Public pathImmaginiCam As String
    Public pathBackupPredefinito As String
    Public Enum tipoApertura
        Clienti = 1
        Dipendenti = 2
    End Enum

    ''' <summary>
    ''' Selects which headings getStrUtenteDaCampo returns for COD_CLI and DATAISCRIZIONE; any value
    ''' other than Clienti or Dipendenti makes those headings empty.
    ''' </summary>
    Public nApertura As tipoApertura


    Public Enum Operazione
        ORDINE = 1
        NOLEGGIO = 2
        INGRESSO = 3
        ORDINE_OFFERTA = 4
        ORDINE_PRENOTAZIONE = 5
        ORDINE_IMMEDIATO = 6
    End Enum

    Public Structure datiAzienda
        Dim nome As String
        Dim indirizzo As String
        Dim citta As String
        Dim tel As String
        Dim fax As String
        Dim piva As String
        Dim logo As String
    End Structure
    Public intestazioneStampe As datiAzienda

    ''' <summary>
    ''' Upper bound 6 gives seven slots, one for each colour in the trailing list.
    ''' </summary>
    Public vtColori(6) As Color '(red,green,cyan,yellow,blue,magenta,white)
    ''' <summary>
    ''' colSelezionato and colNormale are the back colours that chekka and InizializzaOptChkImg
    ''' apply to checked and unchecked controls.
    ''' </summary>
    Public colSelezionato As Color = Color.LightCoral
    Public colNormale As Color = Color.Cyan
    Public Const FOLDER_DEFAULT_IMG As String = "CALRARA\DATA\IMG\CAM\Immagine.bmp"

    Public vtInstallazioni() As String
    Public vtStrConn() As String

    Public bCert As Boolean

    Public Const H_CELLE As Short = 40


    Public Sub SettaPathIniCalrara()
        ' Points mdlINI at config.ini in a Calrara subfolder of the user's roaming
        ' application-data folder.
        mdlINI.SetIniPath(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Calrara\", "config.ini")
    End Sub
    Public Sub getImpostazioni()
        ' Builds the config.ini path from the folder of the current INI path, so the existence
        ' check below looks at the file mdlINI is set to read.
        Dim pathLocale As String = mdlGenericFunction.GetPercorsoFile(mdlINI.INI.PercorsoIni, True) & "config.ini"

        'INIZIALIZZA I COLORI CON QUELLI DI DEFAULT
        colorePasserella = Drawing.ColorTranslator.FromOle(14737632)
        ' Defaults are OLE (BGR) values converted with ColorTranslator and are assigned before the
        ' file check, so they remain whenever the file or a key is missing.
        coloreBar = Drawing.ColorTranslator.FromOle(&H4EA8F1)
        coloreCancellaOggetto = Drawing.ColorTranslator.FromOle(&HC0FFFF)
        coloreSfondo = Drawing.ColorTranslator.FromOle(&HFFFFC0)

        ' Without config.ini only the colour defaults apply; the map dimensions are left
        ' untouched.
        If mdlGenericFunction.FileExists(pathLocale) Then
            Dim strTmp As String
            strTmp = mdlINI.CaricaImpostazione("MAPPA ARTICOLI", "col")
            ' IIf returns Object, and a non-empty value is converted implicitly to Short, so "30"
            ' gives 30 columns while an empty key gives 25.
            nColonneMappa = IIf(strTmp = "", 25, strTmp)
            strTmp = mdlINI.CaricaImpostazione("MAPPA ARTICOLI", "row")
            nRigheMappa = IIf(strTmp = "", 5, strTmp)

            strTmp = mdlINI.CaricaImpostazione("COLORI", "pass")
            If strTmp <> "" Then
                ' Unlike the defaults, the stored text is converted to Integer and read as a
                ' packed 32-bit ARGB value by Color.FromArgb.
                colorePasserella = Drawing.Color.FromArgb(strTmp)
            End If

            strTmp = mdlINI.CaricaImpostazione("COLORI", "bar")
            If strTmp <> "" Then
                coloreBar = Drawing.Color.FromArgb(strTmp)
            End If

            strTmp = mdlINI.CaricaImpostazione("COLORI", "canc")
            If strTmp <> "" Then
                coloreCancellaOggetto = Drawing.Color.FromArgb(strTmp)
            End If

            strTmp = mdlINI.CaricaImpostazione("COLORI", "sfondo")
            If strTmp <> "" Then
                coloreSfondo = Drawing.Color.FromArgb(strTmp)
            End If

        End If

    End Sub

    Public nTabSelezionato As Short = 0


    ''' <summary>
    ''' Runs on the STA thread created by Main; parameters must be initialised before the form
    ''' opens, because the form is shown in Clienti mode straight afterwards.
    ''' </summary>
    Public Sub inizia()
        'il parametro che faccio passare può essere sostituito da qualuno principale che richiama il DLL


        mdlParametriDaMain.inizializzaParametriXAvvio()


        Dim frm As New frmClienteDip()
        frm.visualizza(tipoApertura.Clienti, Nothing, Nothing, "")
    End Sub

    Public Sub Main()
        ' Windows Forms and COM controls need a single-threaded apartment, so startup runs on a
        ' new STA thread; Main returns at once and the process stays alive while that foreground
        ' thread runs.
        Dim t As New System.Threading.Thread(AddressOf inizia)
        t.SetApartmentState(System.Threading.ApartmentState.STA)
        t.Start()

    End Sub

    Public strTblCampiPersonali As String = ""

    ''' <summary>
    ''' Keeps dt1 no later than dt2; x tells which picker changed. With x = 0 and dt1 moved to day
    ''' 10 while dt2 is day 5, dt2 is pushed to day 10; with x = 1, dt1 is pulled back to dt2. Any
    ''' other x changes nothing.
    ''' </summary>
    Public Sub controllaDT(ByRef x As Short, ByRef dt1 As DateTimePicker, ByRef dt2 As DateTimePicker)
        Select Case x
            Case 0
                If dt1.Value > dt2.Value Then
                    dt2.Value = dt1.Value
                End If
            Case 1
                If dt2.Value < dt1.Value Then
                    dt1.Value = dt2.Value
                End If
        End Select
    End Sub

    ''' <summary>
    ''' obj is late-bound: a CheckBox is reset through CheckState, and any other control gets
    ''' CheckState.Unchecked assigned to Checked, which as 0 converts to False. The image at index
    ''' nImage is loaded but kept hidden until chekka shows it.
    ''' </summary>
    Public Sub InizializzaOptChkImg(ByVal obj As Object, ByRef img As PictureBox, ByRef imgLst As ImageList, ByRef nImage As Short)
        obj.BackColor = colNormale
        If (TypeOf obj Is CheckBox) Then
            obj.CheckState = CheckState.Unchecked
        Else
            obj.checked = CheckState.Unchecked
        End If
        img.BackgroundImage = imgLst.Images.Item(nImage)
        img.BackgroundImageLayout = ImageLayout.Zoom
        img.Visible = False
    End Sub

    ''' <summary>
    ''' Called after a check change: applies the selected or normal back colour and, when an image
    ''' is given, shows it only while obj is checked.
    ''' </summary>
    Public Sub chekka(ByRef obj As Object, Optional ByRef img As Object = Nothing)
        If (obj.checked) Then
            obj.BackColor = colSelezionato
        Else
            obj.BackColor = colNormale
        End If
        If Not IsNothing(img) Then
            img.Visible = obj.checked
        End If
    End Sub

    ''' <summary>
    ''' Builds the Italian label from a stem plus a singular or plural ending; ORDINE_IMMEDIATO with
    ''' bSingolare False gives "Ordini immediati". Values outside the enum give an empty string.
    ''' </summary>
    Public Function getStringaOperazione(ByVal tipo As Operazione, bSingolare As Boolean) As String
        Select Case tipo
            Case Operazione.ORDINE
                Return "Ordin" & IIf(bSingolare, "e", "i")
            Case Operazione.ORDINE_IMMEDIATO
                Return "Ordin" & IIf(bSingolare, "e", "i") & " immediat" & IIf(bSingolare, "o", "i")
            Case Operazione.ORDINE_OFFERTA
                Return "Offert" & IIf(bSingolare, "a", "e")
            Case Operazione.ORDINE_PRENOTAZIONE
                Return "Prenotazion" & IIf(bSingolare, "e", "i")
            Case Operazione.NOLEGGIO
                Return "Nolegg" & IIf(bSingolare, "io", "i")
            Case Operazione.INGRESSO
                Return "Ingress" & IIf(bSingolare, "o", "i")
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Maps a column name, compared case-insensitively, to its display heading; COD_CLI and
    ''' DATAISCRIZIONE depend on nApertura, and unknown names come back upper-cased.
    ''' </summary>
    Public Function getStrUtenteDaCampo(ByVal strCampo As String) As String
        Select Case UCase(strCampo)
            Case "COD_CLI"
                Select Case nApertura
                    Case tipoApertura.Clienti
                        Return "CODICE CLIENTE"
                    Case tipoApertura.Dipendenti
                        Return "CODICE DIPENDENTE"
                    Case Else
                        Return ""
                End Select
            Case "DATAISCRIZIONE"
                Select Case nApertura
                    Case tipoApertura.Clienti
                        Return "DATA RINNOVO ISCRIZIONE"
                    Case tipoApertura.Dipendenti
                        Return "DATA ASSUNZIONE"
                    Case Else
                        Return ""
                End Select
            Case "DATA_PRIMA_ISCRIZIONE"
                Return "DATA PRIMA ISCRIZIONE"
            Case "CITTA"
                Return "CITTA'"
            Case "EMAIL"
                Return "E-MAIL"
            Case "CODFIS"
                Return "CODICE FISCALE"
            Case "PIVA"
                Return "PARTITA IVA"
            Case "NDOC"
                Return "N° DOCUMENTO"
            Case "NTESSERA"
                Return "N° TESSERA"
            Case "DATA_CERT"
                Return "DATA SCADENZA CERTIFICATO"
            Case "DATA_PRESENTAZIONE"
                Return "DATA PRESENTAZIONE CERTIFICATO"
            Case "ORA_PRESENTAZIONE"
                Return "ORA PRESENTAZIONE CERTIFICATO"
            Case "IDTEMPLATE", "IDIMPRONTA"
                Return "CODICE IMPRONTA"
            Case "COD_INTERNO"
                Return "CODICE INTERNO"
            Case Else
                Return UCase(strCampo)
        End Select
    End Function

    ''' <summary>
    ''' Reverse of getStrUtenteDaCampo, but matching is case-sensitive. Both client and employee
    ''' headings map to the same column, and "CODICE IMPRONTA" always maps to IDTEMPLATE even when
    ''' it came from IDIMPRONTA.
    ''' </summary>
    Public Function getStrCampoDaUtente(ByVal strUtente As String) As String
        Select Case strUtente
            Case "CODICE CLIENTE", "CODICE DIPENDENTE"
                Return "COD_CLI"
            Case "DATA PRIMA ISCRIZIONE"
                Return "DATA_PRIMA_ISCRIZIONE"
            Case "DATA RINNOVO ISCRIZIONE"
                Return "DATAISCRIZIONE"
            Case "DATA ASSUNZIONE"
                Return "DATAISCRIZIONE"
            Case "CITTA'"
                Return "CITTA"
            Case "E-MAIL"
                Return "EMAIL"
            Case "CODICE FISCALE"
                Return "CODFIS"
            Case "PARTITA IVA"
                Return "PIVA"
            Case "N° DOCUMENTO"
                Return "NDOC"
            Case "N° TESSERA"
                Return "NTESSERA"
            Case "DATA SCADENZA CERTIFICATO"
                Return "DATA_CERT"
            Case "DATA PRESENTAZIONE CERTIFICATO"
                Return "DATA_PRESENTAZIONE"
            Case "ORA PRESENTAZIONE CERTIFICATO"
                Return "ORA_PRESENTAZIONE"
            Case "CODICE IMPRONTA"
                Return "IDTEMPLATE"
            Case "CODICE INTERNO"
                Return "COD_INTERNO"
            Case Else
                Return UCase(strUtente)
        End Select
    End Function

    ''' <summary>
    ''' Turns text into a numeric SQL literal. IsNumeric and CDec read the current culture, while
    ''' the invariant output uses a dot, so "12,5" under an Italian locale becomes "12.5".
    ''' Non-numeric text becomes NULL, and "= NULL" matches no row.
    ''' </summary>
    Private Function sqlValoreNumerico(ByVal valore As String) As String
        If IsNumeric(valore) Then
            Return CDec(valore).ToString(System.Globalization.CultureInfo.InvariantCulture)
        Else
            Return "NULL"
        End If
    End Function

    ''' <summary>
    ''' Relies on bRsEOF leaving mdlGenericFunction.rs on the first matching row when it returns
    ''' False. The result is True only when that row's cod_cli is numeric, and the shared connection
    ''' is closed only in that branch.
    ''' </summary>
    Public Function IsTesseraAssociataACliente(ByVal codice_tessera_cliente As String) As Boolean
        Dim bAssociata As Boolean = False
        If Not mdlGenericFunction.bRsEOF("Select * from tblTessereOvali where cod_tessera_cliente=" & sqlValoreNumerico(codice_tessera_cliente), False) Then
            If IsDBNull(mdlGenericFunction.rs.Fields("cod_cli").Value) Then
                bAssociata = False
            ElseIf IsNumeric(mdlGenericFunction.rs.Fields("cod_cli").Value) Then
                bAssociata = True
            Else
                bAssociata = False
            End If
            mdlGenericFunction.chiudiConnessione(False)
        Else
            bAssociata = False
        End If
        Return bAssociata
    End Function

    ''' <summary>
    ''' Insert-or-update keyed on cod_tessera_cliente. When no row exists, the whole table is
    ''' reopened and a new row is added with the key; otherwise the row left open by bRsEOF is
    ''' edited in place. On any exception the edit is cancelled, the connection closed and False
    ''' returned.
    ''' </summary>
    Public Function AssociaTesseraCliente(ByVal idcliente As String, ByVal codice_tessera_cliente As String, ByVal tipo_cliente As tipoApertura, ByVal tessera As String) As Boolean
        Try
            If mdlGenericFunction.bRsEOF("Select * from tblTessereOvali where cod_tessera_cliente=" & sqlValoreNumerico(codice_tessera_cliente), False) Then
                mdlGenericFunction.apriConnessione("Select * from tblTessereOvali", False)
                mdlGenericFunction.rs.AddNew()
                mdlGenericFunction.rs.Fields("cod_tessera_cliente").Value = codice_tessera_cliente
            End If
            mdlGenericFunction.rs.Fields("cod_cli").Value = idcliente
            mdlGenericFunction.rs.Fields("tessera").Value = tessera
            mdlGenericFunction.rs.Fields("tipo_utente").Value = tipo_cliente
            mdlGenericFunction.rs.Update()
            mdlGenericFunction.chiudiConnessione(False)
            Return True
        Catch ex As Exception
            Try
                ' Has its own Try because CancelUpdate can itself throw when no edit is pending or
                ' the recordset is not open.
                mdlGenericFunction.rs.CancelUpdate()
            Catch
            End Try
            mdlGenericFunction.chiudiConnessione(False)
            Return False
        End Try
    End Function

    Public Sub VisualizzaMessaggioErrore(ByVal errore As String)
        MessageBox.Show("Impossibile eseguire l'operazione richiesta!" & vbCrLf & "Errore: " & errore, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Runs the query only to inspect its Fields collection and compares column names
    ''' case-insensitively; the shared connection is closed on both the found and the not-found
    ''' path.
    ''' </summary>
    Public Function bEsisteCampoInDB(ByVal strQuery As String, ByVal campo As String) As Boolean
        mdlGenericFunction.apriConnessione(strQuery, False)
        campo = UCase(campo)
        For Each fld As Field In mdlGenericFunction.rs.Fields
            If UCase(fld.Name) = campo Then
                mdlGenericFunction.chiudiConnessione(False)
                Return True
            End If
        Next
        mdlGenericFunction.chiudiConnessione(False)
        Return False
    End Function
End Module

''' <summary>
''' Each wrapper creates the component, calls it, shows any exception through
''' VisualizzaMessaggioErrore and returns an empty string on error.
''' </summary>
Module mdlRichiamoDll

    Private Function bCertificatoNecessario() As Boolean
        ' Passed to cls_CD as the certificate-required flag by both getIdClienteDip and
        ' getFrmClienti.
        Return True
    End Function

    Public Function getIdClienteDip(ByVal ntipo As Short) As String
        Try
            Dim c As New cls_CD
            Return c.Ricerca(ntipo, bCertificatoNecessario, "")
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
        Return String.Empty
    End Function
    Public Function getFrmClienti(ByVal ntipo As Short, Optional ByRef id As Object = Nothing) As String
        Try
            Dim c As New cls_CD
            If IsNothing(id) Then
                Return c.Mostra(ntipo, bCertificatoNecessario, Nothing)
            Else
                Return c.Mostra(ntipo, bCertificatoNecessario, id)
            End If
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
        Return String.Empty
    End Function

    Public Function getSaldoTotaleCliente(ByRef id As Long, ByRef prog As Short, ByRef acconti As Double, ByRef totale As Double, ByRef saldo As Double) As String
        Try
            ' Created late-bound by assembly and type name and then unwrapped; the amounts come
            ' back through the ByRef parameters, and the function itself always returns an empty
            ' string.
            Dim c As Object = Activator.CreateInstance("GEST_MOV", "GEST_MOV.cls_Mov").Unwrap()
            c.RicavaContoCliente(id, prog, acconti, totale, saldo)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
        Return String.Empty
    End Function
    Public Function getSaldoGestioniCliente(ByRef id As Long, ByRef prog As Short, ByRef acconti As Double, ByRef totale As Double, ByRef saldo As Double) As String
        Try
            Dim c As Object = Activator.CreateInstance("GEST_MOV", "GEST_MOV.cls_Mov").Unwrap()
            Dim strApplicazioni As String = ""
            ' strApplicazioni goes through getApplicazioniInstallate before being handed on with
            ' the other arguments to RicavaContoGestioniCliente.
            getApplicazioniInstallate(strApplicazioni)
            c.RicavaContoGestioniCliente(id, prog, acconti, totale, saldo, strApplicazioni)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
        Return String.Empty
    End Function
    ''' <summary>
    ''' The parameters tipoApertura and nTabSelezionato shadow the enum and the module field of the
    ''' same names, so inside this function they refer to the arguments.
    ''' </summary>
    Public Function getAccontiCliente(ByVal idpren As Long, ByVal idcliente As Long, tipoApertura As mdlStruttureEnumerazioni.tipoMovimenti, nTabSelezionato As Short) As String
        Try
            Dim p As Object = Activator.CreateInstance("GEST_MOV", "GEST_MOV.cls_Mov").Unwrap()

            Return p.MostraAcconti(idpren, idcliente, tipoApertura, nTabSelezionato)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
        Return String.Empty
    End Function
    Public Function getMovimentiCliente(ByVal id As Long, ByVal nTabSelezionato As Integer) As String
        Try
            Dim p As Object = Activator.CreateInstance("GEST_MOV", "GEST_MOV.cls_Mov").Unwrap()
            ' The result of MostraMovimenti is discarded, so this wrapper always returns an empty
            ' string.
            p.MostraMovimenti(id, nTabSelezionato)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
        Return String.Empty
    End Function

    ''' <summary>
    ''' Unlike the GEST_MOV wrappers, ST_RIC.cls_StRic is created early-bound; errors from the
    ''' report are only shown, not rethrown.
    ''' </summary>
    Public Sub getStampaRicevuta(strTitolo As String, ByVal id As Long, ByVal tipoStampa As Short, nTab As Short, strTab As String)
        Try
            Dim c As New ST_RIC.cls_StRic
            c.StampaReport(strTitolo, id, tipoStampa, nTab, strTab)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' strCampi is passed through unchanged, so Nothing reaches EsportaExcel when no field list is
    ''' given.
    ''' </summary>
    Public Sub getEsportazioneExcel(ByVal rsExport As ADODB.Recordset, ByVal strTitolo As String, Optional ByVal strCampi As Object = Nothing)
        Try
            Dim c As New ST_RIC.cls_StRic
            c.EsportaExcel(rsExport, strTitolo, strCampi)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
    End Sub
End Module
