''' <summary>
''' The customer's accounts, one per application, with their free credit (tblAcconti rows with
''' idpren 0). Conferma puts the amount as credit on the selected account; when no amount is handed
''' in, the same amount is first taken from the deposits of the operation idpren on account nTab.
''' </summary>
Friend Class frmCrediti

    ''' <summary>
    ''' The customer whose accounts are listed. A value of 0 means none is chosen, and Conferma then
    ''' refuses.
    ''' </summary>
    Private cod_cli As Long
    Private ntipo As Short
    Private nTabOrigine As Short
    ''' <summary>
    ''' Passed unchanged to the withdrawal in btnConferma_Click. It is an Object so that Nothing can
    ''' pass through.
    ''' </summary>
    Private idprenOrigine As Object
    ''' <summary>
    ''' True when the caller hands in an amount. The amount then cannot be edited and nothing is
    ''' taken from the origin account.
    ''' </summary>
    Private bImportoFisso As Boolean
    ''' <summary>
    ''' The result of visualizza. It stays False when the window is closed without a completed
    ''' Conferma.
    ''' </summary>
    Private bSpostato As Boolean

    Public Function visualizza(Optional ByVal cod As Long = 0, Optional ByVal tipo As Short = 0, Optional ByVal nTab As Object = Nothing, Optional ByVal importo As Object = Nothing, Optional ByVal idpren As Object = Nothing) As Boolean
        cod_cli = cod
        ntipo = tipo
        ' An absent nTab becomes "" through CStr and is made numeric by VuotoNumero before the
        ' Short conversion.
        nTabOrigine = CShort(VuotoNumero(CStr(nTab)))
        idprenOrigine = idpren
        bImportoFisso = Not IsNothing(importo)
        txtImporto.Text = FormattaInEuro(IIf(bImportoFisso, importo, 0))
        txtImporto.ReadOnly = bImportoFisso
        ' Without a fixed amount, a typed amount needs an origin account to be taken from. For
        ' example, visualizza(12, 1) leaves Conferma disabled.
        btnConferma.Enabled = bImportoFisso Or nTabOrigine <> 0
        If cod_cli <> 0 Then
            cmbNome.lblNome.Text = getNominativoCliente(cod_cli)
            cmbNome.lblNome.Tag = CStr(cod_cli)
        End If
        caricaConti()
        Me.ShowDialog()
        Return bSpostato
    End Function

    Private Sub caricaConti()
        ImpostaPermessiUtenteGriglia(dgvConti, False, False, False, True, False, False, True)
        ' Points the shared strConn at the general database before the grid and the sums are read.
        strConn = objConnessioni.strConnGenerale
        CaricaLstInstallazioni(dgvConti, cod_cli, Nothing, Nothing, True)
        For Each r As DataGridViewRow In dgvConti.Rows
            ' Column 5 shows the customer's free credit (idpren 0) on this row's application. SUM
            ' over no rows gives a null, which reaches FormattaInEuro as "".
            r.Cells(5).Value = FormattaInEuro(EseguiQueryParametri("SELECT SUM(acconto) FROM tblAcconti WHERE cod_cli=@p0 AND idpren=0 AND nTab=@p1", cod_cli, nTabDaRiga(r)).Rows(0)(0).ToString)
        Next
    End Sub

    Private Function nTabDaRiga(ByVal r As DataGridViewRow) As Short
        ' The row's application id is held in the Tag of cell 0, so this runs one query per row.
        Return CShort(EseguiQueryParametri("SELECT nTab FROM tblApplicazioni WHERE id=@p0", r.Cells(0).Tag).Rows(0)(0))
    End Function

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        Dim importo As Double = CDbl(FormattaInEuro(txtImporto.Text))
        If cod_cli = 0 Or dgvConti.SelectedRows.Count = 0 Or importo <= 0 Then
            MsgBox("Selezionare un cliente, un conto e un importo valido", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Not bImportoFisso Then
            ' With a typed amount, that amount is first taken from the origin operation's account
            ' and only then credited below.
            spostaCredito(0, False, nTabOrigine, importo, ntipo, cod_cli, idprenOrigine)
        End If
        ' The credit goes to the nTab of the selected row's application.
        spostaCredito(0, True, nTabDaRiga(dgvConti.SelectedRows(0)), importo, ntipo, cod_cli)
        bSpostato = True
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub frmCrediti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        impostaSfondo(Me, strTabSelezionato)
        AddHandler cmbNome.btnCerca.Click, AddressOf cmbNome_Click
    End Sub

    Private Sub cmbNome_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        cmbNome.RicercaCliente()
        ' The search leaves the chosen customer's code in the label's Tag, and the accounts are
        ' reloaded for that customer.
        cod_cli = CLng(VuotoNumero(CStr(cmbNome.lblNome.Tag)))
        caricaConti()
    End Sub

End Class
