' Supports receipt printing: it copies a ListView into a DataGridView, reads and records receipt
' numbers in tblProgressiviStampe, totals receipt rows and shows error messages.
' getUltimoIDRicevuta must be called before bNuovaRicevuta is read, because the flag records
' whether the number it returned was already stored for the booking or was computed as a new one.
Imports System.Windows.Forms.DataGridView
Module mdlStampe
    Public objStampa As stampa
    Private strStampantePredefinita As String = ""
    Public bNuovaRicevuta As Boolean = False
    ''' <summary>
    ''' Sizes the grid to the list, then copies the headers and widths. Each item needs at least as
    ''' many SubItems as there are columns, or the inner loop indexes past the end.
    ''' </summary>
    Public Sub CopiaListViewInDataGridView(ByRef lst As ListView, ByRef dgv As DataGridView)
        With dgv
            .RowCount = lst.Items.Count
            .ColumnCount = lst.Columns.Count
            For i As Integer = 0 To lst.Columns.Count - 1
                .Columns(i).HeaderText = lst.Columns(i).Text
                .Columns(i).Width = lst.Columns(i).Width
            Next
            For rows As Integer = 0 To lst.Items.Count - 1
                ' Column 0 is written again in the inner loop from SubItems(0), which in a
                ' ListView holds the item's own text.
                .Item(0, rows).Value = lst.Items(rows).Text
                For cols As Integer = 0 To lst.Columns.Count - 1
                    .Item(cols, rows).Value = lst.Items(rows).SubItems(cols).Text
                Next
            Next
        End With
    End Sub
    ''' <summary>
    ''' The two texts differ only in where the line break falls, and bOriz picks which one is
    ''' returned.
    ''' </summary>
    Private Function getDicituraPrivacy(bOriz As Boolean) As String
        If bOriz Then
            Return "I dati inseriti in questo modulo saranno utilizzati al solo scopo di fornire le informazioni richieste e saranno soggetti al massimo riserbo, in piena ottemperanza della normativa vigente sulla privacy, e quindi non " & vbNewLine & "potranno essere divulgati a terzi senza esplicito consenso dell'interessato."
        Else
            Return "I dati inseriti in questo modulo saranno utilizzati al solo scopo di fornire le informazioni richieste e saranno soggetti al massimo riserbo, in piena " & vbNewLine & "ottemperanza della normativa vigente sulla privacy, e quindi non potranno essere divulgati a terzi senza esplicito consenso dell'interessato."
        End If
    End Function
    Public Function getUltimoIDRicevuta(id As String) As String
        Dim lId As Long
        ' An unparsable id leaves lId at 0, so the lookup runs with idpren=0.
        Long.TryParse(id, lId)
        Dim sRis As String = getCampoDaRs("tblProgressiviStampe", "idpren=" & lId, "ultima_ricevuta", Nothing, Nothing)
        If Not String.IsNullOrEmpty(sRis) Then
            bNuovaRicevuta = False
            Return sRis
        End If
        ' No receipt is stored for this booking, so the next number is the table maximum plus one.
        ' For example, a maximum of 41 returns "42", and an empty table returns "1".
        sRis = getCampoDaRs("tblProgressiviStampe", "1=1", "max(ultima_ricevuta)", Nothing, Nothing)
        bNuovaRicevuta = True
        If String.IsNullOrEmpty(sRis) Then Return "1"
        Return CInt(sRis) + 1
    End Function

    Public Sub AggiornaUltimoIDRicevuta(idRic As String, idpren As String)
        Dim strSQL As String
        Dim lRic As Long
        Dim lPren As Long
        ' Non-numeric input silently skips the insert. Only the parsed Long values are placed into
        ' the SQL text.
        If Not Long.TryParse(idRic, lRic) OrElse Not Long.TryParse(idpren, lPren) Then Exit Sub
        strSQL = "INSERT INTO tblProgressiviStampe (ultima_ricevuta,idpren) VALUES (" & lRic & "," & lPren & ")"

        eseguiQuery(strSQL)
    End Sub

    ''' <summary>
    ''' The rows of the receipt to print, handed in by the main program through cls_StRic.
    ''' </summary>
    Public ricToPrint As List(Of RigaRicevuta)

    ''' <summary>
    ''' Sums prezzo without multiplying by quantity, because each row's prezzo already covers the
    ''' whole row. An empty list returns 0.
    ''' </summary>
    Public Function getTotaleRicevuta(righe As List(Of RigaRicevuta)) As Double
        Dim totale As Double = 0
        For Each riga As RigaRicevuta In righe
            totale += riga.prezzo
        Next
        Return totale
    End Function

    Public Sub VisualizzaMessaggioErrore(ByVal errore As String)
        MessageBox.Show("Impossibile eseguire l'operazione richiesta!" & vbNewLine & "Errore: " & errore, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Structure stampa
        Dim bEliminaRigheVuote As Boolean
        Dim strPiePagina As String
        Dim bPrivacy As Boolean
        Dim sTitulo As String
        Dim pHorizontal As Boolean
        Dim MergeAllRows As Boolean
        Dim bColori As Boolean
    End Structure
End Module

''' <summary>
''' One row of a receipt: prezzo is the amount of the whole row (quantity included).
''' </summary>
Public Structure RigaRicevuta
    Dim idListino As UInt32
    Dim descrArticolo As String
    Dim nquantita As UInt32
    Dim posto As Int32
    Dim prezzo As Double
    Dim idOccupanti As List(Of Int32)
End Structure
