' Shared global state and helpers for a Windows Forms application. The state covers the logged-in
' user, the selected module number (nTabSelezionato), map size, colours and database paths. Main
' starts an STA thread that runs inizia, which loads startup parameters and opens the movements
' view. Most helpers query through bRsEOF, getCampoDaRs or apriConnessione, then read the shared
' recordset rs, or rs2 when True is passed, and close it with chiudiConnessione. Many queries
' filter on nTabSelezionato, so callers must set it first; ClickRiepilogo swaps it temporarily.
' getImpostazioni loads defaults and then overrides them from config.ini, and settaImpostazioni
' writes the same keys back.
Imports GEST_CD.mdlGenericFunction
Imports GEST_CD.mdlParametriDaMain
Imports GEST_CD.mdlStruttureEnumerazioni
Imports GEST_CD.mdlINI
Imports GEST_CD.mdlINI.INI

Module mdlPublic
    Public Const captionForm As String = "CALRARA"
    ''' <summary>
    ''' getImpostazioni fills this from the "MAPPA ARTICOLI" col key and defaults to 25 when the key
    ''' is empty; it stays 0 if config.ini does not exist.
    ''' </summary>
    Public nColonneMappa As Int16 'numero massimo di colonne
    ''' <summary>
    ''' Same rule as nColonneMappa, taken from the row key, with a default of 5.
    ''' </summary>
    Public nRigheMappa As Int16 'numero massimo di righe

    ''' <summary>
    ''' The Maroon initial value is replaced as soon as getImpostazioni runs, because that method
    ''' assigns its default before reading the INI file.
    ''' </summary>
    Public colorePasserella As Color = Color.Maroon
    Public coloreBar As Color
    Public coloreCancellaOggetto As Color
    Public coloreSfondo As Color
    Public bUscitaPermessa As Boolean

    Public Const strAccOccupato = " - OCCUPATO"
    Public Const strAccLibero = " - LIBERO"
    Public strTabSelezionato As String
    ''' <summary>
    ''' Module number used as the nTab filter by many queries here, such as totals, deletions,
    ''' seasons, article lookups and availability. It starts at 0 until a caller selects a module.
    ''' </summary>
    Public nTabSelezionato As Int16 = 0
    Public Const nColBase As Int16 = 6
    Public Const H_CELLE As Int16 = 40

    Public strIDUtenteLoggato As String
    Public strNomeUtenteLoggato As String
    Public strNomeUtenteVisualizzato As String
    Public bIsAmministratoreLoggato As Boolean
    Public nPrivilegi As Int16
    Public bErroreConnessione As Boolean

    Public nomeDB As String
    Public pathDB As String
    Public pathBackupPredefinito As String
    Private frmPacc As New frmPacchetto
    'PROPRIETA DELLA STAMPA
    Public intestazioneStampe As datiAzienda

    Public bChiuso As Boolean

    ''' <summary>
    ''' Receipt types 0 to 3 are shifted into the 10 to 13 range before printing (2 becomes 12),
    ''' which is the same range getIndiceProg maps to 1. Other types pass through unchanged. Because
    ''' tipo is ByVal, the caller's variable is not changed.
    ''' </summary>
    Public Sub stampaReportRicevuta(ByVal strTitolo As String, ByVal id As Long, ByVal tipo As Int16, ByVal nTab As Int16, ByVal strTab As String)
        Select Case tipo
            Case 0, 1, 2, 3
                tipo += 10
        End Select
        getStampaRicevuta(strTitolo, id, tipo, nTab, strTab)
    End Sub

    ''' <summary>
    ''' An empty string from getIdClienteDip means no client was chosen, so id becomes 0 and both
    ''' names are blanked. Otherwise the id string is converted into the Long and the names are read
    ''' with two separate lookups on tblClienti.
    ''' </summary>
    Public Sub RicercaCliente(ByRef id As Long, ByRef nome As String, ByRef cognome As String)
        Dim strID As String
        strID = getIdClienteDip(1)
        id = IIf(strID <> "", strID, 0)
        If strID <> "" Then
            nome = getCampoDaRs("tblClienti", "cod_cli=" & strID, "nome")
            cognome = getCampoDaRs("tblClienti", "cod_cli=" & strID, "cognome")
        Else
            nome = ""
            cognome = ""
        End If
    End Sub

    ''' <summary>
    ''' Fills a ListView with one row per installed application, ordered by id, and can add
    ''' per-module money columns: 1 Totale, 2 Acconti, 3 Saldo. For the optional flags only "is
    ''' Nothing or not" matters, except idcliente, whose value is concatenated into the SQL.
    ''' idcliente gives one client's figures; idprog gives figures over all clients; bAcconti adds
    ''' the advance and balance columns.
    ''' </summary>
    Public Sub CaricaLstInstallazioni(ByRef lstView As ListView, Optional ByRef idcliente As Object = Nothing, Optional ByRef idprog As Object = Nothing, Optional ByRef bNonCancellare As Object = Nothing, Optional ByRef bAcconti As Object = Nothing)
        Dim strSql As String
        Dim nTotale As Double
        Dim nAcconti As Double
        Dim vtNTab() As Int16
        Dim i As Int16
        Dim lswRig As ListViewItem


        ' When bNonCancellare is supplied, existing items are reused by position, so the list must
        ' already hold the same applications in the same order the query returns them.
        If IsNothing(bNonCancellare) Then lstView.Items.Clear()

        strSql = "SELECT distinct tblApplicazioni.applicazione,tblApplicazioni.id," & _
                 "tblApplicazioni.nTab  FROM tblApplicazioni INNER JOIN tblApplicazioniInstallazioni ON " & _
                 "tblApplicazioni.id = tblApplicazioniInstallazioni.idapplicazione  WHERE bInstallato=true " & _
                 " ORDER BY tblApplicazioni.id"

        ' An empty query ends the method with the list already cleared, so a normal call leaves it
        ' empty.
        If bRsEOF(strSql) Then Exit Sub

        Dim risultato As Object
        Dim nTotSal As Double
        Dim nTotGen As Double
        Dim nTotTemp As Double

        i = 0

        ' The loop runs RecordCount times and advances rs manually, so each pass reads the row it
        ' was just moved to.
        For nConta As Integer = 0 To rs.RecordCount - 1
            If IsNothing(bNonCancellare) Then
                lswRig = New ListViewItem
                lswRig.Text = rs.Fields("applicazione").Value
                lswRig.Tag = rs.Fields("id").Value
                lstView.Items.Add(lswRig)
            Else
                ' Blanking the Totale subitem in refresh mode stops the previous figure from being
                ' added again, because the totals step below adds the cell's current text to the
                ' freshly queried sum.
                If lstView.Items(nConta).SubItems.Count > 1 Then
                    lstView.Items(nConta).SubItems(1).Text = ""
                Else
                    lstView.Items(nConta).SubItems.Insert(1, New ListViewItem.ListViewSubItem(Nothing, ""))
                End If
            End If

            i += 1
            ' ReDim Preserve grows the array by one each row. After 3 modules vtNTab has indices 0
            ' to 3, and index 0 is unused.
            ReDim Preserve vtNTab(i)

            vtNTab(i) = rs.Fields("nTab").Value

            rs.MoveNext()
        Next

        ' Column 0 is sized only after all names are in, so the widest name decides the width.
        lstView.Columns(0).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)

        ' Pointing strConn at the general connection makes the bTabelleAcconti check below pass
        ' whenever that string is non-empty. strConn keeps this value after the method returns.
        strConn = objConnessioni.strConnGenerale

        'tengo conto anche degli acconti
        If bTabelleAcconti(strConn) Then

            chiudiConn()

            ' The loop runs over list items rather than query rows, so the item count must not
            ' exceed the number of rows collected into vtNTab.
            For j As Integer = 0 To lstView.Items.Count - 1 'TOTALI
                If Not IsNothing(idcliente) Then
                    nTotSal = 0
                    nTotale = 0

                    ' An empty SUM, meaning no totals for this client and module, becomes 0 before
                    ' the column is written.
                    risultato = getCampoDaRs("tblTotali", "cod_cli=" & idcliente & " and nTab=" & vtNTab(j + 1), "SUM(totale)")
                    nTotGen = IIf(Vuoto(risultato) = "", 0, risultato)

                    If lstView.Items(j).SubItems.Count > 1 Then
                        ' The queried sum is added to the cell's existing text. For example, an
                        ' existing 100 plus a queried 50 writes 150.
                        nTotGen = nTotGen + FormattaInEuro(VuotoNumero(lstView.Items(j).SubItems(1).Text))
                        lstView.Items(j).SubItems(1).Text = FormattaInEuro(nTotGen)
                    Else
                        lstView.Items(j).SubItems.Insert(1, New ListViewItem.ListViewSubItem(Nothing, FormattaInEuro(nTotGen)))
                    End If

                    If Not IsNothing(bAcconti) Then
                        ' Advances are accumulated onto column 2 in the same way as the total is
                        ' accumulated onto column 1.
                        risultato = getCampoDaRs("tblAcconti", "cod_cli=" & idcliente & " and nTab=" & vtNTab(j + 1), "SUM(acconto)")
                        nTotTemp = IIf(Vuoto(risultato) = "", 0, risultato)
                        If lstView.Items(j).SubItems.Count > 2 Then
                            nTotTemp = nTotTemp + FormattaInEuro(VuotoNumero(lstView.Items(j).SubItems(2).Text))
                            lstView.Items(j).SubItems(2).Text = FormattaInEuro(nTotTemp)
                        Else
                            lstView.Items(j).SubItems.Insert(2, New ListViewItem.ListViewSubItem(Nothing, FormattaInEuro(nTotTemp)))
                        End If

                        ' Both figures are read back from the formatted cell text, so Saldo is
                        ' computed from what is displayed. For example, Totale 200 and Acconti 50
                        ' give Saldo 150.
                        nTotTemp = lstView.Items(j).SubItems(2).Text
                        nTotGen = lstView.Items(j).SubItems(1).Text

                        If lstView.Items(j).SubItems.Count > 3 Then
                            lstView.Items(j).SubItems(3).Text = FormattaInEuro(nTotGen - nTotTemp)
                        Else
                            lstView.Items(j).SubItems.Insert(3, New ListViewItem.ListViewSubItem(Nothing, FormattaInEuro(nTotGen - nTotTemp)))
                        End If

                    End If

                End If

                ' When idcliente and idprog are both supplied, this block adds the all-client sum
                ' on top of the client figure already written to column 1.
                If Not IsNothing(idprog) Then

                    ' The filter totale<>'' sums every client's totals for the module.
                    risultato = getCampoDaRs("tblTotali", "totale<>'' and nTab=" & vtNTab(j + 1), "SUM(totale)")
                    nTotGen = IIf(Vuoto(risultato) = "", 0, risultato)

                    If lstView.Items(j).SubItems.Count > 1 Then
                        nTotGen = nTotGen + FormattaInEuro(VuotoNumero(lstView.Items(j).SubItems(1).Text))
                        lstView.Items(j).SubItems(1).Text = FormattaInEuro(nTotGen)
                    Else
                        lstView.Items(j).SubItems.Insert(1, New ListViewItem.ListViewSubItem(Nothing, FormattaInEuro(nTotGen)))
                    End If

                    If Not IsNothing(bAcconti) Then
                        risultato = getCampoDaRs("tblAcconti", "acconto<>'' and nTab=" & vtNTab(j + 1), "SUM(acconto)")
                        nTotTemp = IIf(Vuoto(risultato) = "", 0, risultato)


                        ' Unlike the total, the advances column is overwritten here rather than
                        ' added to. Saldo is then the accumulated total minus this sum.
                        If lstView.Items(j).SubItems.Count > 2 Then
                            lstView.Items(j).SubItems(2).Text = FormattaInEuro(nTotTemp)
                        Else
                            lstView.Items(j).SubItems.Insert(2, New ListViewItem.ListViewSubItem(Nothing, FormattaInEuro(nTotTemp)))
                        End If

                        If lstView.Items(j).SubItems.Count > 3 Then
                            lstView.Items(j).SubItems(3).Text = FormattaInEuro(nTotGen - nTotTemp)
                        Else
                            lstView.Items(j).SubItems.Insert(3, New ListViewItem.ListViewSubItem(Nothing, FormattaInEuro(nTotGen - nTotTemp)))
                        End If
                    End If

                End If

            Next
        End If

    End Sub

    ''' <summary>
    ''' Grid version of the same fill, with six columns. It differs from the ListView version in two
    ''' ways: the query has no bInstallato filter, and the balance also subtracts the Abbuono
    ''' (column 4) sums. For example, Totale 300, Acconti 100 and Abbuono 20 give Saldo 180.
    ''' </summary>
    Public Sub CaricaLstInstallazioni(ByRef dgv As DataGridView, Optional ByRef idcliente As Object = Nothing, Optional ByRef idprog As Object = Nothing, Optional ByRef bNonCancellare As Object = Nothing, Optional ByRef bAcconti As Object = Nothing)
        Dim strSql As String
        Dim nTotale As Double
        Dim nAcconti As Double
        Dim vtNTab() As Int16
        Dim i As Int16


        With dgv
            ' Headers are reset only in a full reload. In refresh mode the existing rows and
            ' columns are kept and row positions must match the query order.
            If IsNothing(bNonCancellare) Then
                .Rows.Clear()
                .ColumnCount = 6
                .Columns(0).HeaderText = "Gestione"
                .Columns(1).HeaderText = "Totale"
                .Columns(2).HeaderText = "Acconti"
                .Columns(3).HeaderText = "Saldo"
                .Columns(4).HeaderText = "Abbuono"
                .Columns(5).HeaderText = "Credito"
            End If


            strSql = "SELECT distinct tblApplicazioni.applicazione,tblApplicazioni.id," & _
                     "tblApplicazioni.nTab  FROM tblApplicazioni INNER JOIN tblApplicazioniInstallazioni ON " & _
                     "tblApplicazioni.id = tblApplicazioniInstallazioni.idapplicazione  ORDER BY tblApplicazioni.id"

            If bRsEOF(strSql) Then Exit Sub

            i = 0

            For nConta As Integer = 0 To rs.RecordCount - 1
                If IsNothing(bNonCancellare) Then
                    .Rows.Add(rs.Fields("applicazione").Value)
                    ' The first cell's Tag carries the application id, because the visible text is
                    ' only the name.
                    .Rows(nConta).Cells(0).Tag = rs.Fields("id").Value
                End If
                i += 1
                ' vtNTab is 1-based: index 0 is never filled, and grid row j maps to vtNTab(j +
                ' 1).
                ReDim Preserve vtNTab(i)

                vtNTab(i) = rs.Fields("nTab").Value

                rs.MoveNext()
            Next

            ' Fill mode spreads the six columns across the grid width after the rows are in.
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

            Dim nTotSal As Double
            Dim nTotGen As Double
            Dim nTotTemp As Double
            Dim risultato As Object

            strConn = objConnessioni.strConnGenerale

            'tengo conto anche degli acconti
            If bTabelleAcconti(strConn) Then

                chiudiConn()

                ' Row j uses vtNTab(j + 1). The row count must therefore not exceed the number of
                ' query rows read above.
                For j As Integer = 0 To .RowCount - 1 'TOTALI

                    If Not IsNothing(idcliente) Then
                        nTotSal = 0
                        nTotTemp = 0
                        nTotGen = 0

                        risultato = getCampoDaRs("tblTotali", "cod_cli=" & idcliente & " and nTab=" & vtNTab(j + 1), "SUM(totale)")
                        nTotGen = IIf(Vuoto(risultato) = "", 0, risultato)

                        'CALCOLO L'ABBUONO
                        risultato = getCampoDaRs("tblTotali", "cod_cli=" & idcliente & " and nTab=" & vtNTab(j + 1), "SUM(abbuono)")
                        nTotTemp = IIf(Vuoto(risultato) = "", 0, risultato)

                        ' The queried total and abbuono are added to the values already in columns
                        ' 1 and 4, so repeated calls accumulate.
                        nTotGen += FormattaInEuro(VuotoNumero(.Rows(j).Cells(1).Value))
                        nTotTemp += FormattaInEuro(VuotoNumero(.Rows(j).Cells(4).Value))

                        .Rows(j).Cells(1).Value = FormattaInEuro(nTotGen)
                        'fine riga dell'abbuono
                        .Rows(j).Cells(4).Value = FormattaInEuro(nTotTemp) 'metto nella cella il valore dell'abbuono totale per il cliente
                        If Not IsNothing(bAcconti) Then

                            risultato = getCampoDaRs("tblAcconti", "cod_cli=" & idcliente & " and nTab=" & vtNTab(j + 1), "SUM(acconto)")
                            nAcconti = IIf(Vuoto(risultato) = "", 0, risultato)
                            ' Advances are added to the existing column 2 value and written back
                            ' before the balance is computed.
                            nAcconti += FormattaInEuro(VuotoNumero(.Rows(j).Cells(2).Value))
                            .Rows(j).Cells(2).Value = FormattaInEuro(nAcconti)

                            'calcolo del saldo

                            nAcconti = .Rows(j).Cells(2).Value 'ho acconti
                            nTotGen = .Rows(j).Cells(1).Value 'ho il totale

                            .Rows(j).Cells(3).Value = FormattaInEuro(nTotGen - nAcconti - nTotTemp)

                        End If

                    End If

                    ' Same all-client aggregation as the ListView version, filtered only by module
                    ' and non-empty totale. Here the abbuono is also summed over rows with a
                    ' non-empty totale.
                    If Not IsNothing(idprog) Then
                        risultato = getCampoDaRs("tblTotali", "totale<>'' and nTab=" & vtNTab(j + 1), "SUM(totale)")
                        nTotGen = IIf(Vuoto(risultato) = "", 0, risultato)

                        risultato = getCampoDaRs("tblTotali", "totale<>'' and nTab=" & vtNTab(j + 1), "SUM(abbuono)")
                        nTotTemp = IIf(Vuoto(risultato) = "", 0, risultato)

                        nTotGen += FormattaInEuro(VuotoNumero(.Rows(j).Cells(1).Value))
                        nTotTemp += FormattaInEuro(VuotoNumero(.Rows(j).Cells(4).Value))


                        .Rows(j).Cells(1).Value = FormattaInEuro(nTotGen)  'metto nella cella il valore del totale
                        .Rows(j).Cells(4).Value = FormattaInEuro(nTotTemp) 'metto nella cella il valore dell'abbuono totale per il cliente

                        'fine abbuono
                        If Not IsNothing(bAcconti) Then
                            ' Advances are written as a fresh sum rather than added, and the
                            ' balance subtracts both advances and the accumulated abbuono.
                            risultato = getCampoDaRs("tblAcconti", "acconto<>'' and nTab=" & vtNTab(j + 1), "SUM(acconto)")
                            nAcconti = IIf(Vuoto(risultato) = "", 0, risultato)

                            .Rows(j).Cells(2).Value = FormattaInEuro(nAcconti)  'metto nella cella il valore degli acconti
                            .Rows(j).Cells(3).Value = FormattaInEuro(nTotGen - nAcconti - nTotTemp)  'metto nella cella il valore del saldo
                        End If
                    End If
                Next
            End If
        End With

    End Sub

    ''' <summary>
    ''' Appends one tblAcconti row that moves a credit amount: positive when bCredito is True,
    ''' negated otherwise (nCredito 30 with bCredito False stores -30). It is stamped with the
    ''' current date and time, the client, the type and the module. The row is written only when the
    ''' general connection string is set; idpren defaults to 0 when omitted.
    ''' </summary>
    Public Sub spostaCredito(ByRef Index As Int16, ByRef bCredito As Boolean, ByRef nTab As Int16, ByRef nCredito As Double, ByRef ntipo As Int16, ByRef cod_cli As Long, Optional ByVal idpren As Object = Nothing)
        Dim strStringaConn As String
        Dim strData As String
        Dim strOra As String

        ' The caller's connection string is saved here and restored at the end, so this write does
        ' not change which database later calls use.
        strStringaConn = strConn
        strConn = objConnessioni.strConnGenerale
        If bTabelleAcconti(strConn) Then
            chiudiConn()

            strData = getFormatoData(Now)
            strOra = FormattaInOreMinuti(Now)

            ' The whole table is opened only to append: AddNew, assign fields, Update, then close.
            apriConnessione("Select * from tblAcconti")
            rs.AddNew()
            If IsNothing(idpren) Then
                rs.Fields("idpren").Value = 0
            Else
                rs.Fields("idpren").Value = idpren
            End If
            rs.Fields("acconto").Value = FormattaInEuro(IIf(bCredito, nCredito, -nCredito))
            rs.Fields("data").Value = strData
            rs.Fields("ora").Value = strOra
            rs.Fields("cod_cli").Value = cod_cli
            rs.Fields("ntipo").Value = ntipo
            rs.Fields("nTab").Value = nTab
            rs.Update()
            chiudiConnessione()
        End If

        strConn = strStringaConn
    End Sub

    ''' <summary>
    ''' Returns a SELECT fragment, not a value. It formats the tblFasceOrarie dalle and alle times
    ''' as "hh:mm - hh:mm" under the alias Fascia, so it only works inside a query that includes
    ''' that table.
    ''' </summary>
    Public Function getStrFormatoFascia()
        Return "format(tblFasceOrarie.dalle,'hh:mm') & ' - ' & format(tblFasceOrarie.alle,'hh:mm') as Fascia"
    End Function

    ''' <summary>
    ''' Thread entry point: startup parameters must be initialised before the movements view is
    ''' built.
    ''' </summary>
    Public Sub inizia()
        inizializzaParametriXAvvio()
        Dim c As New cls_Mov
        c.MostraMovimenti(0, 1)
    End Sub

    ''' <summary>
    ''' The UI runs on a new STA thread, as Windows Forms and COM-based components require. A new
    ''' Thread is a foreground thread by default, so the process keeps running after Main returns.
    ''' </summary>
    Public Sub Main()
        Dim t = New Threading.Thread(AddressOf inizia)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
    End Sub

    ''' <summary>
    ''' Indexes 10 to 13 give 1. Any other number leaves the Int16 return value at its default of 0,
    ''' and a non-numeric string makes CShort throw.
    ''' </summary>
    Public Function getIndiceProg(ByVal Index As String) As Int16
        Select Case CShort(Index)
            Case 10, 11, 12, 13
                getIndiceProg = 1
        End Select
    End Function

    ''' <summary>
    ''' True only when the string exactly equals objConnessioni.strConnGenerale. An empty or Nothing
    ''' argument returns False even if the general string is also empty.
    ''' </summary>
    Public Function bTabelleAcconti(ByVal stringaConnessione As String) As Boolean
        If String.IsNullOrEmpty(stringaConnessione) Then Return False

        Select Case stringaConnessione
            Case objConnessioni.strConnGenerale
                bTabelleAcconti = True
            Case Else
                bTabelleAcconti = False
        End Select

    End Function

    ''' <summary>
    ''' Indices 0 to 8 exist, but caricaVettoreColori fills only 1 to 8, so index 0 stays at the
    ''' default Color value.
    ''' </summary>
    Public vtColori(8) As System.Drawing.Color
    Public colFrame As Color = Color.White
    Public colSelezionato As Color = Color.LightCoral
    Public colNormale As Color = Color.Cyan
    Public colNormaleCheck As Color = Color.Transparent
    Public colRosaFestivo As Color = Color.Pink
    Public colSaldato As Color = Color.Lime
    Public colNonSaldato As Color = Color.LightCoral

    Public colEndCMDScelte As Color = Color.AliceBlue
    Public colEndCMDRicerche As Color = Color.Yellow
    Public colEndCMDCheck0 As Color = Color.Transparent
    Public colEndCMDCheck1 As Color = Color.Red

    ''' <summary>
    ''' Fills the 1-based palette. Some entries come from OLE colour numbers and the rest from named
    ''' colours.
    ''' </summary>
    Public Sub caricaVettoreColori()
        vtColori(1) = Color.Red
        vtColori(2) = ColorTranslator.FromOle(33023)
        vtColori(3) = Color.Yellow
        vtColori(4) = Color.Lime
        vtColori(5) = ColorTranslator.FromOle(16777168)
        vtColori(6) = Color.Cyan
        vtColori(7) = ColorTranslator.FromOle(16224853)
        vtColori(8) = ColorTranslator.FromOle(16744703)
    End Sub


    ''' <summary>
    ''' Rebuilds both strConn and strConnGenerale from objConnessioni.pathDBomnia, then persists map
    ''' size and colours. Colours are saved as ARGB integers, which is the form getImpostazioni
    ''' reads back with Color.FromArgb. Nothing reaches the file until INI.Salva runs.
    ''' </summary>
    Public Sub settaImpostazioni()
        Dim strPath As String
        strPath = GetPercorsoFile(INI.PercorsoIni, True) & "config.ini"

        strConn = DRIVER_CONN & objConnessioni.pathDBomnia & ";Jet OLEDB:Database Password=<DB_PASSWORD>;"
        objConnessioni.strConnGenerale = DRIVER_CONN & objConnessioni.pathDBomnia & ";Jet OLEDB:Database Password=<DB_PASSWORD>;"

        SalvaImpostazione("MAPPA ARTICOLI", "col", nColonneMappa)
        SalvaImpostazione("MAPPA ARTICOLI", "row", nRigheMappa)

        SalvaImpostazione("COLORI", "pass", colorePasserella.ToArgb)
        SalvaImpostazione("COLORI", "bar", coloreBar.ToArgb)
        SalvaImpostazione("COLORI", "canc", coloreCancellaOggetto.ToArgb)
        SalvaImpostazione("COLORI", "sfondo", coloreSfondo.ToArgb)

        INI.Salva()
    End Sub

    ''' <summary>
    ''' Colours are reset to their defaults before the file is read, so a missing or empty key keeps
    ''' the default while a present key overrides it. A non-numeric value would fail in CInt or in
    ''' the Int16 conversion.
    ''' </summary>
    Public Sub getImpostazioni()
        Dim strPath As String
        Dim num As String

        strPath = GetPercorsoFile(INI.PercorsoIni, True) & "config.ini"

        colorePasserella = ColorTranslator.FromOle(14737632)
        coloreBar = ColorTranslator.FromOle(5155057)
        coloreCancellaOggetto = ColorTranslator.FromOle(12648447)
        coloreSfondo = ColorTranslator.FromOle(16777152)

        ' Without config.ini at the INI path, only the colour defaults are applied, and the map
        ' size keeps whatever value it already had.
        If FileExists(strPath) Then
            num = CaricaImpostazione("MAPPA ARTICOLI", "col")
            nColonneMappa = IIf(num = "", 25, num)
            num = CaricaImpostazione("MAPPA ARTICOLI", "row")
            nRigheMappa = IIf(num = "", 5, num)

            num = CaricaImpostazione("COLORI", "pass")
            If num <> "" Then colorePasserella = Color.FromArgb(CInt(num))
            num = CaricaImpostazione("COLORI", "bar")
            If num <> "" Then coloreBar = Color.FromArgb(CInt(num))
            num = CaricaImpostazione("COLORI", "canc")
            If num <> "" Then coloreCancellaOggetto = Color.FromArgb(CInt(num))
            num = CaricaImpostazione("COLORI", "sfondo")
            If num <> "" Then coloreSfondo = Color.FromArgb(CInt(num))

        End If
    End Sub

    ''' <summary>
    ''' Keeps a date range ordered. x tells which picker changed. With x 0 (start moved), a start of
    ''' 10 March past an end of 5 March pushes the end to 10 March; with x 1 (end moved), the start
    ''' is pulled back to the end. Any other x does nothing.
    ''' </summary>
    Public Sub controllaDT(ByRef x As Int16, ByRef dt1 As DateTimePicker, ByRef dt2 As DateTimePicker)
        Select Case x
            Case 0
                If dt1.Value > dt2.Value Then dt2.Value = dt1.Value
            Case 1
                If dt2.Value < dt1.Value Then dt1.Value = dt2.Value
        End Select
    End Sub

    ''' <summary>
    ''' Late-bound on obj, so any control with Checked and BackColor works. The back colour and the
    ''' optional image's visibility both follow the checked state.
    ''' </summary>
    Public Sub chekka(ByRef obj As Object, Optional ByRef img As Object = Nothing)
        If obj.checked Then
            obj.BackColor = colSelezionato
        Else
            obj.BackColor = colNormaleCheck
        End If
        If Not IsNothing(img) Then
            img.Visible = obj.checked
        End If
    End Sub

    ''' <summary>
    ''' Toggles a button's highlight. Any colour other than colSelezionato, including a custom one,
    ''' becomes selected; only the selected colour goes back to Transparent.
    ''' </summary>
    Public Sub chekkaCmd(ByRef obj As Object)
        With obj
            If CType(.BackColor, Color) = colSelezionato Then
                .BackColor = Color.Transparent
            Else
                .BackColor = colSelezionato
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reports whether an article of the current module is tracked by individual number (bNumero).
    ''' It filters by id when non-zero, otherwise by description with quotes doubled, otherwise by
    ''' module only. Only the first matching row in rs2 is read, and no match returns False.
    ''' </summary>
    Public Function bSelezionePerNumero(ByVal id As Integer, ByVal strdescrizione As String) As Boolean
        Dim nTipo As Boolean
        Dim strSql As String
        nTipo = False
        strSql = ""

        If id <> 0 Then
            strSql = "idaccessorio=" & id & " and "
        ElseIf strdescrizione <> "" Then
            strSql = "descrizione = '" & Replace(strdescrizione, "'", "''") & "' and "
        End If

        If Not bRsEOF("Select bNumero from tblArticoliPrenotazione where " & strSql & " nTab=" & nTabSelezionato, True) Then
            If rs2.Fields("bNumero").Value Then
                nTipo = True
            Else
                nTipo = False
            End If
            chiudiConnessione(True)
        End If

        bSelezionePerNumero = nTipo
    End Function

    ''' <summary>
    ''' Checks whether an article is free between dataDa and dataA. The return type is untyped, so
    ''' it returns an Object holding a Boolean. For numbered articles id is the item number;
    ''' otherwise id is the requested quantity checked against stock.
    ''' </summary>
    Public Function isAccessorioDisponibile(ByRef id As Integer, ByRef tipo As Integer, ByRef dataDa As Date, ByRef dataA As Date, Optional ByRef idpren As Object = Nothing)
        Dim strSql As String
        Dim nDisp As Integer
        Dim strLimit As String

        ' A reservation overlaps the range when it starts inside it, ends inside it, or starts
        ' before and ends after it.
        strLimit = "WHERE (tblPrenotazioni.dal BETWEEN #" & _
                    getFormatoData(dataDa, True) & "# AND #" & getFormatoData(dataA, True) & "# or " & _
                   "tblPrenotazioni.al BETWEEN #" & getFormatoData(dataDa, True) & "# AND #" & getFormatoData(dataA, True) & "# or " & _
                   "tblPrenotazioni.dal <= #" & getFormatoData(dataDa, True) & "# AND tblPrenotazioni.al >= #" & getFormatoData(dataA, True) & "#)"

        If bSelezionePerNumero(tipo, "") Then
            strSql = "SELECT tblPrenotazioniArticoli.idpren, tblPrenotazioniArticoli.nquant, tblListino.idarticolo " & _
                     "FROM (tblPrenotazioni INNER JOIN tblPrenotazioniArticoli ON tblPrenotazioni.idpren = tblPrenotazioniArticoli.idpren) " & _
                     "INNER JOIN tblListino ON tblPrenotazioniArticoli.idlistino = tblListino.idlistino "

            ' The article field is compared as text with the id followed by a semicolon, so only
            ' rows whose field holds exactly that single entry match.
            strSql &= strLimit & " AND tblListino.idarticolo='" & tipo & ";' AND tblPrenotazioniArticoli.nquant='" & id & "'"

            If Not bRsEOF(strSql) Then
                If Not IsNothing(idpren) Then
                    ' Only the first overlapping row is compared. The item counts as free only
                    ' when that row belongs to the reservation being edited.
                    If CStr(rs.Fields("idpren").Value) = idpren Then
                        chiudiConnessione()
                        Return True
                    Else
                        chiudiConnessione()
                        Return False
                    End If
                Else
                    chiudiConnessione()
                    Return False
                End If
            Else
                ' No overlapping reservation uses this item number, so it is free.
                Return True
            End If
        Else
            strSql = "SELECT count(*) as conteggio, tblListino.idarticolo , tblListino.quantita" & _
                     " FROM (tblPrenotazioni INNER JOIN tblPrenotazioniArticoli ON tblPrenotazioni.idpren = tblPrenotazioniArticoli.idpren) " & _
                     "INNER JOIN tblListino ON tblListino.idlistino = tblPrenotazioniArticoli.idlistino "

            strSql &= strLimit & " AND tblListino.idarticolo='" & tipo & ";' GROUP BY tblListino.idarticolo , tblListino.quantita"

            ' Stock comes from the article's quantita column. With no article row, nDisp stays 0
            ' and any positive request fails.
            If Not bRsEOF("Select quantita from tblArticoliPrenotazione where idaccessorio=" & tipo) Then
                nDisp = rs.Fields(0).Value
                chiudiConnessione()
            End If

            If Not bRsEOF(strSql) Then
                ' Existing bookings plus the request must fit the stock. For example, with stock 5
                ' and 3 bookings, a request of 2 passes and a request of 3 fails. Only the first
                ' grouped row's count is used.
                If (rs.Fields("conteggio").Value + id) <= nDisp Then
                    isAccessorioDisponibile = True
                Else
                    isAccessorioDisponibile = False
                End If
                chiudiConnessione()
            Else
                If id <= nDisp Then
                    Return True
                Else
                    Return False

                End If
            End If

        End If


    End Function

    ''' <summary>
    ''' Puts an option or check control back to its unchecked look and hides its companion image
    ''' until chekka shows it. Non-CheckBox controls get Checked set from CheckState.Unchecked,
    ''' whose value is 0, so late binding turns it into False.
    ''' </summary>
    Public Sub InizializzaOptChkImg(ByVal obj As Object, ByRef img As PictureBox, ByRef imgLst As ImageList, ByRef nImage As Int16)

        obj.BackColor = colNormaleCheck

        If TypeOf obj Is CheckBox Then
            obj.CheckState = CheckState.Unchecked
        Else
            obj.checked = CheckState.Unchecked
        End If

        img.BackgroundImage = imgLst.Images(nImage)
        img.BackgroundImageLayout = ImageLayout.Zoom
        img.Visible = False
    End Sub

    ''' <summary>
    ''' This overload prints for the currently selected module. Because tipo is ByRef, the caller's
    ''' variable keeps the shifted value, so 1 becomes 11 in the caller.
    ''' </summary>
    Public Sub stampaReportRicevuta(ByRef strTitolo As String, ByRef id As Long, ByRef tipo As Int16)
        Select Case tipo
            Case 0, 1, 2, 3
                tipo += 10
        End Select

        getStampaRicevuta(strTitolo, id, tipo, nTabSelezionato, strTabSelezionato)
    End Sub

    ''' <summary>
    ''' Insert-or-update on tblTotali for one reservation, type, client and current module. When a
    ''' match exists, the rs left by bRsEOF is edited in place. Otherwise the whole table is opened
    ''' and a new row is added, and the same field assignments then fill either case.
    ''' </summary>
    Public Sub AggiungiATotali(ByRef idpren As Long, ByRef tot As String, ByRef ntipo As Int16, ByRef idcliente As Long, ByRef strTipo As String)
        Dim strSql As String

        strSql = "Select * from tblTotali where idpren=" & idpren & " and ntipo=" & ntipo & " and cod_cli=" & idcliente & " and nTab=" & nTabSelezionato
        If bRsEOF(strSql) Then
            apriConnessione("Select * from tblTotali")
            rs.AddNew()
        End If

        rs.Fields("idpren").Value = idpren
        rs.Fields("totale").Value = FormattaInEuro(tot)
        rs.Fields("ntipo").Value = ntipo
        rs.Fields("cod_cli").Value = idcliente
        rs.Fields("strTipo").Value = strTipo
        rs.Fields("nTab").Value = nTabSelezionato

        rs.Update()
        chiudiConnessione()
    End Sub

    Public Sub setDataOggi(ByRef dt1 As DateTimePicker, ByRef dt2 As DateTimePicker)
        dt1.Value = Today
        dt2.Value = Today
    End Sub

    ''' <summary>
    ''' Uses the first active period of the module's "stagionale" row. With neither period active it
    ''' falls back to 1 June and 30 September, parsed from day/month strings with the current
    ''' culture and the current year. When no row exists, the pickers are left unchanged.
    ''' </summary>
    Public Sub setDataStagionale(ByRef dt1 As DateTimePicker, ByRef dt2 As DateTimePicker)

        apriConnessione("Select * from tblStagioni where descrizione='stagionale' and nTab=" & nTabSelezionato)

        If Not rs.EOF Then
            If rs.Fields("attiva1").Value Then
                dt1.Value = rs.Fields("dal1").Value
                dt2.Value = rs.Fields("al1").Value
            ElseIf rs.Fields("attiva2").Value Then
                dt1.Value = rs.Fields("dal2").Value
                dt2.Value = rs.Fields("al2").Value
            Else
                dt1.Value = FormatDateTime("01/06", DateFormat.GeneralDate)
                dt2.Value = FormatDateTime("30/09", DateFormat.GeneralDate)
            End If
        End If
        chiudiConnessione()
    End Sub

    ''' <summary>
    ''' Counts the stay's days per season row, at most three rows ordered by idstagione. For each
    ''' row, both of its periods are passed to contaGiorni along with the running total, and the
    ''' loop stops early when contaGiorni sets bDivisione. Results go into the Text of the four
    ''' target controls; nGiorni(0) is unused.
    ''' </summary>
    Public Sub calcolaPeriodoPrenotazione(ByRef data1 As Object, ByRef data2 As Object, ByRef nBassa As Object, ByRef nMedia As Object, ByRef nAlta As Object, ByRef nTot As Object)
        Dim nStagione As Int16
        Dim dataPren1 As Date
        Dim dataPren2 As Date
        Dim bDivisione As Boolean
        Dim nParBassa As Int16
        Dim nParMedia As Int16
        Dim nTotGiorni As Int16
        Dim nGiorni(3) As Int16

        dataPren1 = getFormatoData(data1.Value)
        dataPren2 = getFormatoData(data2.Value)

        nTotGiorni = 0
        nParBassa = 0
        nParMedia = 0

        ' The connection is reopened only when it exists but is closed, with State 0 meaning
        ' closed.
        If Not IsNothing(cn) Then
            If cn.State = 0 Then apriConn()
        End If

        'Stagionali
        If Not bRsEOF("Select * from tblStagioni where nTab=" & nTabSelezionato & " order by idstagione", True) Then
            rs2.MoveFirst()
            nStagione = 1
            Do
                nParBassa = contaGiorni(rs2.Fields("dal1"), rs2.Fields("al1"), dataPren1, dataPren2, nTotGiorni, bDivisione)
                nTotGiorni += nParBassa
                ' The first period's count is stored on its own first, so an early exit keeps it.
                ' Otherwise it is replaced below by the sum of both periods.
                nGiorni(nStagione) = nParBassa
                If bDivisione Then
                    Exit Do
                End If
                nParMedia = contaGiorni(rs2.Fields("dal2"), rs2.Fields("al2"), dataPren1, dataPren2, nTotGiorni, bDivisione)
                nTotGiorni += nParMedia
                nGiorni(nStagione) = nParBassa + nParMedia
                If bDivisione Then
                    Exit Do
                End If
                rs2.MoveNext()
                nStagione += 1
            Loop Until nStagione > 3 Or rs2.EOF

            nBassa.text = nGiorni(1)
            nMedia.text = nGiorni(2)
            nAlta.text = nGiorni(3)
            nTot.text = nTotGiorni

            If nTotGiorni = 0 Then
            End If
            ' Any pending edit on rs2 is discarded before it is closed.
            rs2.CancelUpdate()
        End If

        chiudiConnessione(True)
    End Sub

    ''' <summary>
    ''' Without soloCampo, the lookup asks for nome and cognome together through the extra True
    ''' flag; with it, the single named field is returned.
    ''' </summary>
    Function getNominativoCliente(ByVal cod As Long, Optional ByVal soloCampo As Object = Nothing) As String
        Dim strNominativo As String

        If IsNothing(soloCampo) Then
            strNominativo = getCampoDaRs("tblClienti", "cod_cli=" & cod, "nome,cognome", True)
        Else
            strNominativo = getCampoDaRs("tblClienti", "cod_cli=" & cod, soloCampo)
        End If
        Return strNominativo
    End Function

    ''' <summary>
    ''' Deletes one reservation and its dependent rows by idpren. The reservation and its type-10
    ''' totals are also limited to the current module. Article lines are removed only when bTutto is
    ''' True, so False keeps them.
    ''' </summary>
    Sub eliminaPrenotazioni(ByVal id As String, ByVal bTutto As Boolean)
        Dim strWhere As String

        strWhere = ""

        strWhere = " WHERE idpren=" & id

        eseguiQuery("DELETE FROM tblPrenotazioni " & strWhere & " and nTab=" & nTabSelezionato)
        eseguiQuery("DELETE FROM tblPrenotazioniPosti " & strWhere)
        eseguiQuery("DELETE FROM tblTotali " & strWhere & " and ntipo=10 and nTab=" & nTabSelezionato)
        eseguiQuery("DELETE FROM tblSconti " & strWhere)

        If bTutto Then
            eseguiQuery("DELETE FROM tblPrenotazioniArticoli " & strWhere)
        End If

    End Sub

    ''' <summary>
    ''' Points the INI helper at a folder under the user's application-data directory.
    ''' getImpostazioni and settaImpostazioni build their config.ini path from INI.PercorsoIni.
    ''' </summary>
    Sub SettaPathIniCalrara()
        SetIniPath(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Calrara\", "config.ini")


    End Sub

    ''' <summary>
    ''' Fills a client panel from tblClienti. The document field falls back from ndoc to codfis to
    ''' piva, taking the first non-empty one. When the client is missing, only the code and photo
    ''' are reset, and the name and document boxes keep their old text.
    ''' </summary>
    Public Sub caricaDatiCliente(ByRef id As Long, ByRef cod As TextBox, ByRef nome As TextBox, ByRef doc As TextBox, ByRef foto As PictureBox, ByRef imglist As ImageList)
        Dim strSql As String

        strSql = "Select * from tblClienti where cod_cli = " & id

        If Not bRsEOF(strSql, True) Then
            cod.Text = rs2.Fields("cod_cli").Value

            nome.Text = Nullo(rs2.Fields("nome")) & " " & Nullo(rs2.Fields("cognome"))
            doc.Text = Nullo(rs2.Fields("ndoc"))
            If doc.Text = "" Then
                doc.Text = Nullo(rs2.Fields("codfis"))
                If doc.Text = "" Then
                    doc.Text = Nullo(rs2.Fields("piva"))
                End If
            End If

            If FileExists(objConnessioni.pathFotoClienti & Nullo(rs2.Fields("foto"))) Then
                Dim imgPrecedente As Image = foto.BackgroundImage
                ' The photo is copied into a new Bitmap inside Using, so the file handle GDI+
                ' holds for Image.FromFile is released. The image being replaced is disposed only
                ' after the new one is assigned.
                Using imgFile As Image = Image.FromFile(objConnessioni.pathFotoClienti & rs2.Fields("foto").Value)
                    foto.BackgroundImage = New Bitmap(imgFile)
                End Using
                If imgPrecedente IsNot Nothing Then imgPrecedente.Dispose()
            Else
                foto.BackgroundImage = imglist.Images(0)
            End If
        Else
            cod.Text = ""
            foto.BackgroundImage = imglist.Images(0)
        End If

        chiudiConnessione(True)
    End Sub

    ''' <summary>
    ''' Backslashes replace forward slashes, then the file is copied only when the path contains a
    ''' backslash and the destination has no file of that name; existing files are never
    ''' overwritten. The bare file name is returned whether or not a copy happened.
    ''' </summary>
    Function CopiaFileInPathCalrara(ByVal pathFile As String, ByVal pathDest As String) As String
        Dim nome As String

        nome = GetNomeFile(pathFile)

        pathFile = Replace(pathFile, "//", "\")
        pathFile = Replace(pathFile, "/", "\")

        If InStr(1, pathFile, "\", vbTextCompare) Then
            If Not FileExists(pathDest & nome) Then
                FileCopy(pathFile, pathDest & nome)
            End If
        End If

        CopiaFileInPathCalrara = nome
    End Function

    Public Enum Operazione
        ORDINE = 1
        NOLEGGIO = 2
        INGRESSO = 3
        ORDINE_OFFERTA = 4
        ORDINE_PRENOTAZIONE = 5
        ORDINE_IMMEDIATO = 6
    End Enum

    ''' <summary>
    ''' Builds the Italian label for an operation in singular or plural form. For example,
    ''' ORDINE_IMMEDIATO in plural gives "Ordini immediati"; an unknown value gives "".
    ''' </summary>
    Function getStringaOperazione(ByVal tipo As Operazione, ByVal bSingolare As Boolean) As String
        Select Case tipo
            Case Operazione.ORDINE
                getStringaOperazione = "Ordin" & IIf(bSingolare, "e", "i")
            Case Operazione.ORDINE_IMMEDIATO
                getStringaOperazione = "Ordin" & IIf(bSingolare, "e", "i") & " immediat" & IIf(bSingolare, "o", "i")
            Case Operazione.ORDINE_OFFERTA
                getStringaOperazione = "Offert" & IIf(bSingolare, "a", "e")
            Case Operazione.ORDINE_PRENOTAZIONE
                getStringaOperazione = "Prenotazion" & IIf(bSingolare, "e", "i")
            Case Operazione.NOLEGGIO
                getStringaOperazione = "Nolegg" & IIf(bSingolare, "io", "i")
            Case Operazione.INGRESSO
                getStringaOperazione = "Ingress" & IIf(bSingolare, "o", "i")
            Case Else
                getStringaOperazione = ""
        End Select
    End Function

    ''' <summary>
    ''' Shows the package popup just right of column nColonna of the grid, at the mouse height. For
    ''' column widths 100, 80, 60 and 120 with nColonna 3, the offset is 360 pixels. The popup opens
    ''' above the cursor when it would pass the bottom of the primary screen's working area.
    ''' </summary>
    Public Sub visualizzaPacchetto(Frm As Form, ms As DataGridView, idlistino As String, idref As String, nColonna As Int16)
        Dim goto_pacchet As frmPacchetto
        Dim xMouse As Int32
        Dim yMouse As Int32

        With ms
            Dim nLarghMS As Int32 = 0

            'calcolo la posizione del mouse rispetto allo schermo
            'ed uso questo risultato x settare la posizione della piccola form

            For i As Int32 = 0 To nColonna
                nLarghMS += .Columns(i).Width
            Next

            goto_pacchet = New frmPacchetto
            goto_pacchet.visualizza(idlistino, idref)
            xMouse = 0
            yMouse = 0

            getPosizioneAssolutaOggetto(Frm, ms, xMouse, yMouse)
            ' Only X needs conversion from form-client to screen coordinates; Y comes from
            ' Control.MousePosition, which is already in screen coordinates.
            xMouse = Frm.PointToScreen(New Point(xMouse, yMouse)).X

            If (Control.MousePosition.Y + goto_pacchet.Height) > Screen.PrimaryScreen.WorkingArea.Height Then
                yMouse = Control.MousePosition.Y - goto_pacchet.Height
            Else
                yMouse = Control.MousePosition.Y
            End If

            goto_pacchet.Location = New Point(xMouse + nLarghMS, yMouse)
            goto_pacchet.BringToFront()
        End With

    End Sub

    ''' <summary>
    ''' Recurses up the parent chain to Frm and adds each Location, giving Ctrl's offset in the
    ''' form's client area through the ByRef l and t. Ctrl must be inside Frm. The return value is
    ''' never assigned.
    ''' </summary>
    Private Function getPosizioneAssolutaOggetto(Frm As Form, Ctrl As Control, ByRef l As Int32, ByRef t As Int32) As Int32

        If Ctrl.Parent Is Frm Then
            l = Ctrl.Location.X
            t = Ctrl.Location.Y
        Else
            getPosizioneAssolutaOggetto(Frm, Ctrl.Parent, l, t)
            l += Ctrl.Location.X
            t += Ctrl.Location.Y
        End If

    End Function

    ''' <summary>
    ''' Resets the grid to two read-only columns, articles and quantities, with user adding and
    ''' deleting turned off. Column 0 takes the grid width minus 150, and column 1 is then
    ''' auto-sized to its header text.
    ''' </summary>
    Public Sub DisegnaGrigliaQuantitaPacchetto(ByRef grid As DataGridView)
        With grid
            .SuspendLayout()
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False

            .Rows.Clear() 'aggiunto l'ultimo
            .RowCount = 0
            .ColumnCount = 2
            .Columns(0).HeaderText = "Articolo"
            .Columns(0).Width = .Width - 150
            .Columns(0).ReadOnly = True
            .Columns(1).HeaderText = "Quantità"
            .Columns(1).Width = 80
            .Columns(1).ReadOnly = True
            .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .ResumeLayout()
        End With

    End Sub

    ''' <summary>
    ''' Turns a semicolon list of article ids into their descriptions joined by " + ", for example
    ''' "3;7;" becomes "Desc3 + Desc7". Dashes are stripped first, and empty entries and ids not
    ''' found in the current module are skipped. The final three characters, the trailing " + ", are
    ''' trimmed.
    ''' </summary>
    Function getStringaPacchettoArticoli(ByVal strID As String) As String
        Dim arrSP() As String
        Dim i As Int16
        Dim strNominativi As String
        Dim strDaSql As String

        strID = Replace(strID, "-", "")

        arrSP = Split(strID, ";")
        strDaSql = "SELECT * FROM tblArticoliPrenotazione WHERE idaccessorio="
        strNominativi = ""

        For i = 0 To UBound(arrSP)
            If arrSP(i) <> "" Then
                If Not bRsEOF(strDaSql & arrSP(i) & " and nTab=" & nTabSelezionato, True) Then
                    strNominativi += rs2.Fields("descrizione").Value & " + "
                    chiudiConnessione(True)
                End If
            End If
        Next
        strNominativi = getStringaSenzaFinale(strNominativi, 3)

        getStringaPacchettoArticoli = strNominativi
    End Function

    ''' <summary>
    ''' Appends one row per "+"-separated name, pairing each by position with the ";"-separated
    ''' quantities. An empty quantity string gives every row "1". Otherwise there must be at least
    ''' as many quantities as names. The grid is cleared only when bDisegna is True.
    ''' </summary>
    Public Sub CaricaGrigliaQuantitaPacchetto(grid As DataGridView, strArticoli As String, strQuantita As String, Optional bDisegna As Boolean = False)
        Dim arrArticoli() As String
        Dim arrQuantita() As String
        Dim j As Int16

        If bDisegna Then DisegnaGrigliaQuantitaPacchetto(grid)

        With grid
            .SuspendLayout()

            arrArticoli = Split(strArticoli, "+")

            arrQuantita = Split(strQuantita, ";")
            For j = 0 To UBound(arrArticoli)
                If strQuantita = "" Then
                    .Rows.Add(Trim(arrArticoli(j)), "1")
                Else
                    .Rows.Add(Trim(arrArticoli(j)), arrQuantita(j))
                End If
            Next


            arrArticoli = Nothing

            .ClearSelection()
            .ResumeLayout()
        End With

    End Sub

    ''' <summary>
    ''' Only the first row's cell 0 is checked for content. The clicked row's columns 10 to 12 then
    ''' supply the keys for loading the details into msRiep.
    ''' </summary>
    Public Sub ClickMovimenti(ByVal nR As Int32, ByRef msMov As DataGridView, ByRef msRiep As DataGridView)
        With msMov
            If .RowCount = 0 Then
                Exit Sub
            End If
            If .Item(0, 0).Value <> "" Then
                caricaDettagliMovimento(msRiep, .Item(10, nR).Value, .Item(11, nR).Value, .Item(12, nR).Value)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Only reservation movements open a package popup. The global module number is swapped to the
    ''' row's module so the popup's lookups filter correctly, and it is restored afterwards. Column
    ''' 10 holds the price-list id, whose idrif is looked up in tblListino.
    ''' </summary>
    Public Sub ClickRiepilogo(ByVal nR As Int32, ByRef frm As Form, ByRef msRiep As DataGridView, ByVal nTab As Int32, ByVal nTipo As tipoMovimenti)
        If nTipo = tipoMovimenti.PRENOTAZIONE Then
            Dim nTabPrecedente As Int32
            nTabPrecedente = nTabSelezionato
            nTabSelezionato = nTab

            With msRiep
                visualizzaPacchetto(frm, msRiep, .Item(10, nR).Value, getCampoDaRs("tblListino", "idlistino=" & .Item(10, nR).Value, "idrif"), 3)
            End With

            nTabSelezionato = nTabPrecedente
        End If
    End Sub

    ''' <summary>
    ''' Walks from the last row back so RemoveAt does not shift rows not yet visited. Every row with
    ''' an empty first cell is removed wherever it sits, but at least one row always remains.
    ''' </summary>
    Public Sub RimuoviUltimeRigheVuote(ByRef dgv As DataGridView)
        Dim i As Int32

        With dgv
            For i = .RowCount - 1 To 0 Step -1
                If .Item(0, i).Value = "" And .RowCount > 1 Then
                    .Rows.RemoveAt(i)
                End If
            Next
        End With

    End Sub

    Public Sub VisualizzaMessaggioErrore(errore As String)
        MessageBox.Show("Impossibile eseguire l'operazione richiesta!" & vbCrLf & "Errore: " & errore, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Applies the caller's permission flags. Every grid also becomes editable only from code and
    ''' selects whole rows.
    ''' </summary>
    Public Sub ImpostaPermessiUtenteGriglia(ByRef dgv As DataGridView, add As Boolean, del As Boolean, ord As Boolean, resC As Boolean, resR As Boolean, rowHeader As Boolean, colHeader As Boolean)

        With dgv
            .AllowUserToAddRows = add
            .AllowUserToDeleteRows = del
            .AllowUserToOrderColumns = ord
            .AllowUserToResizeColumns = resC
            .AllowUserToResizeRows = resR
            .RowHeadersVisible = rowHeader
            .ColumnHeadersVisible = colHeader
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

    End Sub


End Module
