' Saves the custom-field values shown in lstCampiPersonali into the client's row of
' strTblCampiPersonali, keyed by the numeric code in txtCodice; an existing row is overwritten,
' and a new row is added only when at least one value is filled in.
Partial Class frmClienteDip
    Inherits System.Windows.Forms.Form

    Private Sub SalvaValoriPersonali()
        Dim bValoriPresenti As Boolean = False
        Dim lstItem As ListViewItem

        'CONTROLLO COSA INSERITO
        For Each lstItem In lstCampiPersonali.Items
            If (lstItem.SubItems(1).Text.Trim <> String.Empty) Then
                bValoriPresenti = True
                Exit For
            End If
        Next

        ' A non-numeric code stops the save, since the code is concatenated unquoted into the
        ' WHERE clause.
        If (Not Long.TryParse(txtCodice.Text, Nothing)) Then
            Exit Sub
        End If

        apriConnessione("Select * from " & strTblCampiPersonali & " where cod_cli=" & txtCodice.Text, False)
        ' Reuse the client's row, or add one when there are values to store.
        If (rs.EOF) Then
            ' With no existing row and every value blank, nothing is written.
            If (bValoriPresenti = False) Then
                chiudiConnessione(False)
                Exit Sub
            End If
            rs.AddNew()
        End If
        rs.Fields("cod_cli").Value = txtCodice.Text

        For Each lstItem In lstCampiPersonali.Items
            ' Column names are derived from the item text, so "Data nascita" maps to
            ' "p_Data_nascita"; every list item needs a matching column.
            rs.Fields("p_" & lstItem.Text.Replace(Space(1), "_")).Value = lstItem.SubItems(1).Text
        Next

        rs.Update()
        chiudiConnessione(False)
    End Sub

End Class
