''' <summary>Qualifications, printing and export of the list, and loyalty cards.</summary>
Public Class AltreTests
    Inherits Resort

    <Fact>
    Public Sub QualificaAggiuntaModificataEdEliminata()
        ' The startup parameters are loaded before the form that reads them is shown.
        mdlParametriDaMain.inizializzaParametriXAvvio()
        Dim f As New frmQualifiche
        f.visualizza("")
        ' Button1 starts a new record and Button3 saves it, so the first qualification gets id 1.
        f._Toolbar1_Button1.PerformClick()
        f.cmbQualifica.Text = "Bagnino"
        f._Toolbar1_Button3.PerformClick()
        Assert.Equal("Bagnino", Valore("select descrizione from tblQualifica where id=1"))
        ' Setting txtCodice to 1 points Button3 at the existing record, so it updates instead of
        ' inserting. Button5 then deletes that record.
        f.txtCodice.Text = "1"
        f.cmbQualifica.Text = "Istruttore"
        f._Toolbar1_Button3.PerformClick()
        Assert.Equal("Istruttore", Valore("select descrizione from tblQualifica where id=1"))
        f.txtCodice.Text = "1"
        f._Toolbar1_Button5.PerformClick()
        Assert.Equal(0L, Valore("select count(*) from tblQualifica"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ElencoStampatoEdEsportatoConICampiScelti()
        ' Two customers in different cities. The CITTA' = Roma condition must keep Bianchi and
        ' drop Rossi.
        Esegui("insert into tblClienti (nome,cognome,citta,cancellato,dataiscrizione,data_prima_iscrizione) values ('Anna','Bianchi','Roma',0,'2024-01-15 00:00:00','2024-01-15 00:00:00'),('Luca','Rossi','Napoli',0,'2024-01-15 00:00:00','2024-01-15 00:00:00')")
        ' The workbooks already in the temporary folder are listed first, so the new one can be
        ' found by difference.
        Dim prima = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Cartel*.xls")
        Dim celle As New List(Of String)
        Risposte.Enqueue(DialogResult.Cancel)
        Azioni(GetType(frmStampa)) = Sub(f As frmStampa)
                                    ' In dgCampi, cell 1 holds the field name and cell 3 its
                                    ' condition. Button2 fills dgvStampa and Button1 exports it.
                                    f.dgCampi.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(1).Value = "CITTA'").Cells(3).Value = "Roma"
                                    f._Toolbar1_Button2.PerformClick()
                                    celle.AddRange(f.dgvStampa.Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)).Select(Function(c) CStr(c.Value)))
                                    f._Toolbar1_Button1.PerformClick()
                                    f.Close()
                                End Sub
        ' Mostra(1) opens the customers' card, while Mostra(2) below opens the employees' card on
        ' tblDipendenti.
        Pilota("frmClienteDip", Sub() Call New cls_CD().Mostra(1), Sub(f As frmClienteDip) f.StampaEsportaClientiToolStripMenuItem.PerformClick())
        Assert.Contains("Bianchi", celle)
        Assert.DoesNotContain("Rossi", celle)
        Assert.NotEmpty(Messaggi)
        ' Excel (the stand-in) leaves the workbook it shows in the temporary folder.
        Dim libro = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Cartel*.xls").Except(prima).Single()
        ' Reading the bytes as ASCII is enough to find the plain surname text inside the file.
        Assert.Contains("Bianchi", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(libro)))
        IO.File.Delete(libro)

        ' The employees' list, with the default fields (CODICE DIPENDENTE among them).
        Esegui("insert into tblDipendenti (nome,cognome,qualifica,cancellato,dataiscrizione,data_prima_iscrizione) values ('Gino','Verdi','Bagnino',0,'2024-01-15 00:00:00','2024-01-15 00:00:00')")
        celle.Clear()
        Risposte.Enqueue(DialogResult.Cancel)
        Azioni(GetType(frmStampa)) = Sub(f As frmStampa)
                                    Try
                                        f._Toolbar1_Button2.PerformClick()
                                        celle.AddRange(f.dgvStampa.Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)).Select(Function(c) CStr(c.Value)))
                                    Finally
                                        f.Close()
                                    End Try
                                End Sub
        Pilota("frmClienteDip", Sub() Call New cls_CD().Mostra(2), Sub(f As frmClienteDip) f.StampaEsportaClientiToolStripMenuItem.PerformClick())
        Assert.Contains("Verdi", celle)
    End Sub

    <Fact>
    Public Sub CondizioneNonValidaFermaLaStampa()
        Azioni(GetType(frmStampa)) = Sub(f As frmStampa)
                                    ' The text ieri is not a date, so the print stops with DATA
                                    ' NON VALIDA as its only message.
                                    f.dgCampi.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(1).Value = "DATA PRIMA ISCRIZIONE").Cells(3).Value = "ieri"
                                    f._Toolbar1_Button2.PerformClick()
                                    f.Close()
                                End Sub
        Pilota("frmClienteDip", Sub() Call New cls_CD().Mostra(1), Sub(f As frmClienteDip) f.StampaEsportaClientiToolStripMenuItem.PerformClick())
        Assert.Equal({"DATA NON VALIDA"}, Messaggi)
    End Sub

    <Fact>
    Public Sub TesseraRegistrataAlCliente()
        Dim c As New cls_CD
        ' Card 123 starts unregistered. RegistraTesseraCliente links it to customer 5, after which
        ' the check succeeds and the row holds cod_cli 5.
        Assert.False(c.IsTesseraRegistrataAlCliente(1, Nothing, "123"))
        Assert.True(c.RegistraTesseraCliente(1, Nothing, "5", "123", "ABC"))
        Assert.True(c.IsTesseraRegistrataAlCliente(1, Nothing, "123"))
        Assert.Equal(5L, Valore("select cod_cli from tblTessereOvali where cod_tessera_cliente=123"))
    End Sub

End Class
