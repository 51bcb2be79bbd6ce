''' <summary>The customer and employee card (frmClienteDip) opened through cls_CD, as Calrara opens it.</summary>
Public Class SchedaTests
    Inherits Resort

    Public Overrides Sub Dispose()
        ' ApriConnessioneNotifiche is called with False before the base cleanup runs.
        mdlImpronte.ApriConnessioneNotifiche(False)
        MyBase.Dispose()
    End Sub

    Private Sub ClientiDiProva()
        ' On an empty table the customers get codes 1, 2, 3 in this order. The text Ross matches
        ' the last two.
        Esegui("insert into tblClienti (nome,cognome,citta,cancellato,dataiscrizione,data_prima_iscrizione) select column1,column2,column3,0,'2024-01-15 00:00:00','2024-01-15 00:00:00' from (values ('Anna','Bianchi','Roma'),('Luca','Rossi','Roma'),('Mario','Rossini','Napoli'))")
    End Sub

    <Fact>
    Public Sub NuovoClienteEDipendenteSalvatiConIlLoroCodice()
        ' A customer with a personal field: the new card must not take her value.
        Esegui("insert into tblClienti (nome,cognome,cancellato,dataiscrizione,data_prima_iscrizione) values ('Anna','Bianchi',0,'2024-01-15 00:00:00','2024-01-15 00:00:00')")
        ' A personal column p_taglia holding XL for customer 1. The new card must show it empty
        ' rather than copy XL.
        Esegui("alter table tblCampiPersonaliClienti add column p_taglia varchar(255)")
        Esegui("insert into tblCampiPersonaliClienti values (1,'XL')")
        Dim codice As String = "", taglia As String = Nothing, codiceDopoAnnulla As String = ""
        Pilota("frmClienteDip", Sub() Call New cls_CD().Mostra(1),
            Sub(f As frmClienteDip)
                f._Toolbar1_Button1.PerformClick()
                taglia = f.lstCampiPersonali.Items(0).SubItems(1).Text
                f.cmbNome.Text = "Mario"
                f.cmbCognome.Text = "Rossi"
                ' Saving writes the new customer's code into txtCodice, which must match the
                ' stored row.
                f._Toolbar1_Button3.PerformClick()
                codice = f.txtCodice.Text
                ' Annulla empties the card; filling it in and saving adds another customer.
                f._Toolbar1_Button4.PerformClick()
                f.cmbNome.Text = "Luca"
                f.dtDataCert.Value = #3/10/2025#
                f.dtDataCert.Checked = True
                f._Toolbar1_Button3.PerformClick()
                codiceDopoAnnulla = f.txtCodice.Text
            End Sub)
        Assert.Equal("Rossi", Valore("select cognome from tblClienti where nome='Mario'"))
        Assert.Equal(CStr(Valore("select cod_cli from tblClienti where nome='Mario'")), codice)
        Assert.Equal("", taglia)
        ' Only customer 1's personal row remains, so saving a card with the field empty adds none.
        Assert.Equal(1L, Valore("select count(*) from tblCampiPersonaliClienti"))
        Assert.Equal(CStr(Valore("select cod_cli from tblClienti where nome='Luca'")), codiceDopoAnnulla)
        Assert.Equal(Valore("select cod_cli from tblClienti where nome='Luca'"), Valore("select cod_cli from tblCertificati"))

        ' Qualification 1 makes Bagnino available in the employee combo. FindString selects it by
        ' its text.
        Esegui("insert into tblQualifica values (1,'Bagnino')")
        Pilota("frmClienteDip", Sub() Call New cls_CD().Mostra(2),
            Sub(f As frmClienteDip)
                f._Toolbar1_Button1.PerformClick()
                f.cmbNome.Text = "Gino"
                f.cmbQualifica.SelectedIndex = f.cmbQualifica.FindString("Bagnino")
                f._Toolbar1_Button3.PerformClick()
            End Sub)
        Assert.Equal("Bagnino", Valore("select qualifica from tblDipendenti where nome='Gino'"))
    End Sub

    <Fact>
    Public Sub SenzaNomeLaSchedaNonVieneSalvata()
        Pilota("frmClienteDip", Sub() Call New cls_CD().Mostra(1),
            Sub(f As frmClienteDip)
                f._Toolbar1_Button1.PerformClick()
                f.cmbCognome.Text = "Rossi"
                ' With only a surname the save is refused with a message, and tblClienti stays
                ' empty.
                f._Toolbar1_Button3.PerformClick()
            End Sub)
        Assert.Contains("NOME E/O COGNOME NON INSERITI", Messaggi)
        Assert.Equal(0L, Valore("select count(*) from tblClienti"))
    End Sub

    <Fact>
    Public Sub RicercaScorreESelezionaUnCliente()
        ClientiDiProva()
        Dim trovati As String = "", codici As New List(Of String)
        Dim id As Object = Nothing
        Pilota("frmClienteDip", Sub() id = New cls_CD().Ricerca(1, True),
            Sub(f As frmClienteDip)
                f.txtRicerca.Text = "Ross"
                f.btnAggiornaLista.PerformClick()
                trovati = f.lblTotClienti.Text
                ' Next three times, then Prev, with the code recorded after each click: the
                ' expected sequence is 1, 2, 3, 2. Selecting then makes Ricerca return 2.
                For Each b As Button In {f.cmdNext, f.cmdNext, f.cmdNext, f.cmdPrev}
                    b.PerformClick()
                    codici.Add(f.txtCodice.Text)
                Next
                f.btnRicercaSelezionaCliente.PerformClick()
            End Sub)
        Assert.Equal("2", trovati)
        Assert.Equal({"1", "2", "3", "2"}, codici)
        Assert.Equal("2", id)
    End Sub

    <Fact>
    Public Sub EliminaERipristinaUnCliente()
        ClientiDiProva()
        Dim stati As New List(Of Long)
        ' Two Yes/OK pairs, one for each Button5 click: the first deletes customer 2 and the
        ' second restores him.
        Risposte.Enqueue(DialogResult.Yes) : Risposte.Enqueue(DialogResult.OK)
        Risposte.Enqueue(DialogResult.Yes) : Risposte.Enqueue(DialogResult.OK)
        Pilota("frmClienteDip", Sub() Call New cls_CD().Mostra(1, Nothing, "2"),
            Sub(f As frmClienteDip)
                f._Toolbar1_Button5.PerformClick()
                stati.Add(Valore("select cancellato from tblClienti where cod_cli=2"))
                f._Toolbar1_Button5.PerformClick()
                stati.Add(Valore("select cancellato from tblClienti where cod_cli=2"))
            End Sub)
        ' Deletion is soft: the row stays with cancellato non-zero, and restoring sets it back to
        ' 0.
        Assert.NotEqual(0L, stati(0))
        Assert.Equal(0L, stati(1))
    End Sub

    <Fact>
    Public Sub CertificatoMedicoAggiuntoCambiatoEdEliminato()
        ClientiDiProva()
        Dim date_cert As New List(Of Date)
        Pilota("frmClienteDip", Sub() Call New cls_CD().Mostra(1),
            Sub(f As frmClienteDip)
                ' Each save replaces customer 1's certificate with the ticked date. Unticking and
                ' saving removes the certificate altogether.
                For Each d As Date In {#3/10/2025#, #4/20/2025#}
                    f.dtDataCert.Value = d
                    f.dtDataCert.Checked = True
                    f._Toolbar1_Button3.PerformClick()
                    date_cert.Add(CDate(Valore("select data_cert from tblCertificati where cod_cli=1")))
                Next
                f.dtDataCert.Checked = False
                f._Toolbar1_Button3.PerformClick()
            End Sub)
        Assert.Equal({#3/10/2025#, #4/20/2025#}, date_cert)
        Assert.Equal(0L, Valore("select count(*) from tblCertificati"))

        ' Two certificates: the card opens on the most recent one, and saving changes only that one.
        Esegui("insert into tblCertificati values (2,'2024-03-01 00:00:00','2024-03-01 00:00:00','1899-12-30 10:00:00','2024-03-01 00:00:00'),(2,'2025-05-20 00:00:00','2025-05-20 00:00:00','1899-12-30 09:00:00','2025-05-20 00:00:00')")
        Dim mostrato As Date, spuntato As Boolean
        Pilota("frmClienteDip", Sub() Call New cls_CD().Mostra(1, Nothing, "2"),
            Sub(f As frmClienteDip)
                spuntato = f.dtDataCert.Checked
                mostrato = f.dtDataCert.Value.Date
                f.dtDataCert.Value = #6/1/2025#
                f._Toolbar1_Button3.PerformClick()
            End Sub)
        Assert.True(spuntato)
        Assert.Equal(#5/20/2025#, mostrato)
        Assert.Equal({#3/1/2024#, #6/1/2025#}, {CDate(Valore("select min(data_cert) from tblCertificati where cod_cli=2")), CDate(Valore("select max(data_cert) from tblCertificati where cod_cli=2"))})
    End Sub

    <Fact>
    Public Sub CampoPersonaleAggiuntoValorizzatoRinominatoERimosso()
        ClientiDiProva()
        Dim colonne As New List(Of String)
        ' Three OKs, then Yes, are queued in the order the field add, value, rename and remove
        ' steps raise their dialogs.
        Risposte.Enqueue(DialogResult.OK) : Risposte.Enqueue(DialogResult.OK) : Risposte.Enqueue(DialogResult.OK)
        Risposte.Enqueue(DialogResult.Yes)
        Pilota("frmClienteDip", Sub() Call New cls_CD().Mostra(1),
            Sub(f As frmClienteDip)
                f.TabControl1.SelectedTab = f.TabPage5
                f.txtNuovoCampoPersonale.Text = "Taglia maglia"
                ' With nothing selected, ToolStripButton14 adds a column named p_taglia_maglia
                ' from the typed label. With the field selected, it renames the column to p_misura
                ' and keeps XL.
                f.ToolStripButton14.PerformClick()
                f.lstCampiPersonali.Items(0).Selected = True
                f.txtValoreCampoPersonale.Text = "XL"
                f.btnConfermaCampoPersonale.PerformClick()
                f._Toolbar1_Button3.PerformClick()
                colonne.Add(Valore("select p_taglia_maglia from tblCampiPersonaliClienti where cod_cli=1"))
                f.lstCampiPersonali.Items(0).Selected = True
                f.txtNuovoCampoPersonale.Text = "Misura"
                f.ToolStripButton14.PerformClick()
                colonne.Add(Valore("select p_misura from tblCampiPersonaliClienti where cod_cli=1"))
                f.lstCampiPersonali.Items(0).Selected = False
                f.lstCampiPersonali.Items(0).Selected = True
                ' An empty value is saved as empty text, so the third read gives "" rather than
                ' null.
                f.txtValoreCampoPersonale.Text = ""
                f.btnConfermaCampoPersonale.PerformClick()
                f._Toolbar1_Button3.PerformClick()
                colonne.Add(Valore("select p_misura from tblCampiPersonaliClienti where cod_cli=1"))
                f.lstCampiPersonali.Items(0).Selected = True
                ' ToolStripButton13 drops the selected field's column, leaving a single column in
                ' tblCampiPersonaliClienti.
                f.ToolStripButton13.PerformClick()
            End Sub)
        Assert.Equal({"XL", "XL", ""}, colonne)
        Assert.Equal(1L, Valore("select count(*) from pragma_table_info('tblCampiPersonaliClienti')"))
    End Sub

    <Fact>
    Public Sub FotoDellaWebcamPresaDalTimerESalvataNellaScheda()
        ClientiDiProva()
        Dim cartellaFoto = IO.Path.Combine(cartella, "Data", "IMG") & "/"
        ' The photo path ends with a slash because the stored file name is appended to it directly
        ' when checking the file.
        Esegui("update tblCartelleCondivise set pathAssoluto='" & cartellaFoto & "' where variabile='pathFotoClienti'")
        Dim cam = IO.Path.Combine(cartella, "CALRARA", "DATA", "IMG", "CAM")
        IO.Directory.CreateDirectory(cam)
        IO.Directory.CreateDirectory(cartellaFoto)
        ' An 8×8 bitmap named Immagine.bmp is placed in the CAM folder. The timer takes it away,
        ' and Attendi waits until the file is gone.
        Using bmp As New Drawing.Bitmap(8, 8, Drawing.Imaging.PixelFormat.Format24bppRgb)
            bmp.Save(IO.Path.Combine(cam, "Immagine.bmp"), Drawing.Imaging.ImageFormat.Bmp)
        End Using
        Pilota("frmClienteDip", Sub() Call New cls_CD().Mostra(1),
            Sub(f As frmClienteDip)
                f.timerNotifiche.Start()
                Attendi(Function() Not IO.File.Exists(IO.Path.Combine(cam, "Immagine.bmp")))
                ' ToolStripButton11 sets the taken photo on the card before saving. The later
                ' browse and capture are cancelled, and the card is saved again with the same
                ' photo.
                f.ToolStripButton11.PerformClick()
                f._Toolbar1_Button3.PerformClick()
                ' Browsing and cancelling keeps the photo, saved again.
                Risposte.Enqueue(DialogResult.Cancel)
                f.ToolStripButton8.PerformClick()
                Risposte.Enqueue(DialogResult.Cancel)
                f.ToolStripButton12.PerformClick()
                f._Toolbar1_Button3.PerformClick()
            End Sub)
        Dim foto = CStr(Valore("select foto from tblClienti where cod_cli=1"))
        ' The stored name starts with Immagine and names a file that now exists in the photo
        ' folder.
        Assert.StartsWith("Immagine", foto)
        Assert.True(IO.File.Exists(cartellaFoto & foto))
        Assert.False(IO.File.Exists(IO.Path.Combine(cam, "Immagine.bmp")))
    End Sub

    <Fact>
    Public Sub ImprontaRegistrataDalLettoreTramiteLeNotifiche()
        ClientiDiProva()
        Esegui("insert into tblInstallazioni (id, applicazione) values (2, 'Gestione Impronte')")
        ' One reader F1 on COM1, with fingerprint installation 2, so frmLettori lists exactly one
        ' row to pick.
        Esegui("insert into tblImpostazioni values ('F1','Lettore 1',1,'COM1',1)")
        Azioni(GetType(frmLettori)) = Sub(l As frmLettori)
                                          Clic(l.msLettori, 0, 0)
                                          l.cmdRicercaConferma.PerformClick()
                                      End Sub
        Pilota("frmClienteDip", Sub() Call New cls_CD().Mostra(1),
            Sub(f As frmClienteDip)
                f.TabControl1.SelectedTab = f.TabPage2
                ' OnItemClicked is protected, so it is invoked by reflection with ToolStripButton1
                ' to send the registration request.
                GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.ToolStrip1, {New ToolStripItemClickedEventArgs(f.ToolStripButton1)})
                ' The fingerprint host answers the registration request with the new template id.
                Esegui("update tblNotifiche set risultato='0042', bLetto=1, bResponso=1 where operazione=1 and destinazione='F1'")
                ' Attendi polls until the received id appears in cmbIDRicevuti.
                Attendi(Function() f.cmbIDRicevuti.Items.Count > 0)
                f.cmdAssegnaNuovoIDImpronta.PerformClick()
                f._Toolbar1_Button3.PerformClick()
            End Sub)
        Assert.Equal("0042", Valore("select idtemplate from tblClienti where cod_cli=1"))
        ' Once the id has been assigned, the answered notification is marked as processed.
        Assert.NotEqual(0L, Valore("select bElaborato from tblNotifiche"))
    End Sub

End Class
