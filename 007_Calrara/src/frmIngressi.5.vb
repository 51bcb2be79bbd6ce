Partial Friend Class frmIngressi

    ''' <summary>
    ''' Toolbar "ingresso"/"salva". A new entry of the customer in strCodice is refused while one
    ''' of his bookings is blocked, a blocking entry rule refuses him or the room is full; otherwise
    ''' it goes into tblIngressi, its price into tblTotali as an INGRESSO, the daily list
    ''' marks him entered, and his bookings/enrolments with limited entries are offered for the
    ''' decrement. A loaded entry gets its date, times, price and note saved.
    ''' </summary>
    Private Sub salva()
        If String.IsNullOrEmpty(strCodice) OrElse strCodice = "0" Then
            MessageBox.Show("Selezionare il cliente", "CLIENTE NON SELEZIONATO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim prezzo As Double = CDbl(VuotoNumero(txtPrezzoIngresso.Text))
        Dim oraIn As Date = Date.FromOADate(0) + ConvertiDataOra(txtOraIngresso.Text).TimeOfDay

        If Not bNew Then
            EseguiQueryParametri("UPDATE tblIngressi SET data=@p0, oraIn=@p1, prezzo=@p2, [note]=@p3 WHERE idingresso=@p4 AND nTab=@p5",
                                 dtDataIngresso.Value.Date, oraIn, prezzo, txtNote.Text, CInt(tmpidingresso), nTabSelezionato)
            AggiungiATotali(CInt(tmpidingresso), txtPrezzoIngresso.Text, CShort(tipoMovimenti.INGRESSO), CInt(strCodice), vtStrMovimenti(0, tipoMovimenti.INGRESSO))
            If txtOraUscita.Text <> "" Then salvaUscita(tmpidingresso, txtOraUscita.Text, strCodice, dtDataIngresso.Value)
            MessageBox.Show("Ingresso salvato", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            CaricaIngressiArchivio()
            Exit Sub
        End If

        Dim bBloccato As Boolean = False
        If Not ControllaFiltriIngresso(bBloccato, strCodice, getIdImprontaFromCliente(strCodice)) OrElse bBloccato Then
            MessageBox.Show(Replace(strMotiviBloccoIngresso, ";", vbCrLf), "INGRESSO BLOCCATO", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        Dim nSala As Integer = idsala
        If panSale.Visible AndAlso cmbSale.SelectedIndex >= 0 Then nSala = CInt(cmbSale.ItemData(cmbSale.SelectedIndex))
        If nSala <> 0 AndAlso Not ControllaNumeroIngressi(nSala) Then
            MessageBox.Show("Raggiunto il numero massimo di presenze per la sala", "SALA AL COMPLETO", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        EseguiQueryParametri("INSERT INTO tblIngressi (cod_cli,data,oraIn,prezzo,saldato,[note],nTab,bImpronta,bTessera,idingressofisico,terminata,idsala) VALUES (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11)",
                             CInt(strCodice), dtDataIngresso.Value.Date, oraIn, prezzo, prezzo = 0, txtNote.Text, nTabSelezionato, False, False, CInt(strIDUtenteLoggato), False, nSala)
        tmpidingresso = CStr(UltimoIDInserito())
        AggiungiATotali(CInt(tmpidingresso), txtPrezzoIngresso.Text, CShort(tipoMovimenti.INGRESSO), CInt(strCodice), vtStrMovimenti(0, tipoMovimenti.INGRESSO))
        AggiungiEntratiAiGiornalieri(String.Empty, strCodice)
        bNew = False
        bSaldato = (prezzo = 0)
        ImpostaPulsantePagamento()
        MostraNascondiRegistrazione(False)
        AbilitaDisabilitaPulsantiCambiaOrario()
        MessageBox.Show("Ingresso registrato", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CaricaIngressiArchivio()
        ControllaIngressiLimitati(strCodice)
    End Sub

End Class
