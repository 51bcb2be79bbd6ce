''' <summary>
''' Writes the police file of the guests checked in the list: one fixed-width record
''' (getCodificaAlloggiati) each, in the list's order, with the arrival day passed in and the codes of
''' guest type, places, citizenship and document looked up in the general database. Their check-ins
''' of that day are then marked bUsato_in, which frmElencoAlloggiati shows in red. The form shows the
''' file as written.
''' </summary>
Public Class frmCreaFile

    Private Sub frmCreaFile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        impostaSfondo(Me)
    End Sub

    ''' <summary>
    ''' lst: items tagged with the card id (tblAlloggiatiSchedeAlloggiati.id); strData: 'dd/MM/yyyy'.
    ''' </summary>
    Public Sub visualizza(ByVal lst As ListView, ByVal strNomeFile As String, ByVal strData As String)
        Me.Show()
        lblFile.Text = strNomeFile
        pbFile.Maximum = lst.CheckedItems.Count
        pbFile.Value = 0

        ' setFileAlloggiati appends, so a file the user chose to replace is removed first.
        If FileExists(strNomeFile) Then Kill(strNomeFile)

        For i As Integer = 0 To lst.CheckedItems.Count - 1
            setFileAlloggiati(strNomeFile, i = lst.CheckedItems.Count - 1, getAlloggiato(lst.CheckedItems(i).Tag, strData))
            segnaUsato(lst.CheckedItems(i).Tag, strData)
            pbFile.Value = i + 1
            Application.DoEvents()
        Next

        txtFile.Text = My.Computer.FileSystem.ReadAllText(strNomeFile)
        MsgBox("Creazione file completata!", MsgBoxStyle.Information, "")
    End Sub

    Private Function getAlloggiato(ByVal id As String, ByVal strData As String) As objAlloggiato
        Dim obj As New objAlloggiato

        Dim r As DataRow = EseguiQueryParametri("Select * from tblAlloggiatiSchedeAlloggiati where id=@p0", CLng(id)).Rows(0)
        With obj
            .id = id
            .idcliente = r("idcliente").ToString
            .tipo_alloggiato = getTipoAlloggiato(r("tipo_alloggiato").ToString)
            .data_arrivo = strData
            .cognome = r("cognome").ToString
            .nome = r("nome").ToString
            .sesso = r("sesso").ToString
            .data_nascita = getFormatoData(r("data_nascita"))
            .comune_nascita = getComune(r("comune_nascita").ToString)
            .provincia_nascita = r("prov_nascita").ToString
            .stato_nascita = getStato(r("stato_nascita").ToString)
            .cittadinanza = getStato(r("cittadinanza").ToString)
            .comune_residenza = getComune(r("comune_residenza").ToString)
            .provincia_residenza = r("prov_residenza").ToString
            .stato_residenza = getStato(r("stato_residenza").ToString)
            .indirizzo = r("indirizzo").ToString
            .tipo_documento = getDocumento(r("tipo_doc").ToString)
            .numero_documento = r("numero_doc").ToString
            .provincia_rilascio_documento = r("prov_rilascio_doc").ToString
            ' The guest card asks a province only for an Italian place of issue; a foreign one is a country.
            If .provincia_rilascio_documento <> "" Then
                .luogo_rilascio_documento = getComune(r("luogo_rilascio_doc").ToString)
            Else
                .luogo_rilascio_documento = getStato(r("luogo_rilascio_doc").ToString)
            End If
        End With

        Return obj
    End Function

    Private Sub segnaUsato(ByVal id As String, ByVal strData As String)
        EseguiQueryParametri("UPDATE tblAlloggiatiCheck SET bUsato_in=@p0 WHERE id=@p1 AND data_in=@p2", True, CLng(id), strData)
    End Sub

    Private Sub cmdChiudi_Click(sender As Object, e As EventArgs) Handles cmdChiudi.Click
        Me.Close()
    End Sub

End Class
