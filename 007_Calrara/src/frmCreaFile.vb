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

        apriConnessione("Select * from tblAlloggiatiSchedeAlloggiati where id=" & CLng(id), False)
        With obj
            .id = id
            .idcliente = Nullo(rs.Fields("idcliente"))
            .tipo_alloggiato = getTipoAlloggiato(Nullo(rs.Fields("tipo_alloggiato")))
            .data_arrivo = strData
            .cognome = Nullo(rs.Fields("cognome"))
            .nome = Nullo(rs.Fields("nome"))
            .sesso = Nullo(rs.Fields("sesso"))
            .data_nascita = getFormatoData(rs.Fields("data_nascita").Value)
            .comune_nascita = getComune(Nullo(rs.Fields("comune_nascita")))
            .provincia_nascita = Nullo(rs.Fields("prov_nascita"))
            .stato_nascita = getStato(Nullo(rs.Fields("stato_nascita")))
            .cittadinanza = getStato(Nullo(rs.Fields("cittadinanza")))
            .comune_residenza = getComune(Nullo(rs.Fields("comune_residenza")))
            .provincia_residenza = Nullo(rs.Fields("prov_residenza"))
            .stato_residenza = getStato(Nullo(rs.Fields("stato_residenza")))
            .indirizzo = Nullo(rs.Fields("indirizzo"))
            .tipo_documento = getDocumento(Nullo(rs.Fields("tipo_doc")))
            .numero_documento = Nullo(rs.Fields("numero_doc"))
            .provincia_rilascio_documento = Nullo(rs.Fields("prov_rilascio_doc"))
            ' The guest card asks a province only for an Italian place of issue; a foreign one is a country.
            If .provincia_rilascio_documento <> "" Then
                .luogo_rilascio_documento = getComune(Nullo(rs.Fields("luogo_rilascio_doc")))
            Else
                .luogo_rilascio_documento = getStato(Nullo(rs.Fields("luogo_rilascio_doc")))
            End If
        End With
        chiudiConnessione(False)

        Return obj
    End Function

    Private Sub segnaUsato(ByVal id As String, ByVal strData As String)
        apriConnessione("Select * from tblAlloggiatiCheck where id=" & CLng(id) & " and data_in='" & getStringaXSql(strData) & "'", False)
        While Not rs.EOF
            rs.Fields("bUsato_in").Value = True
            rs.Update()
            rs.MoveNext()
        End While
        chiudiConnessione(False)
    End Sub

    Private Sub cmdChiudi_Click(sender As Object, e As EventArgs) Handles cmdChiudi.Click
        Me.Close()
    End Sub

End Class
