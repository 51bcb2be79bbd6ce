''' <summary>
''' Fills an Excel template with header values and the rows of two list views, then saves the result
''' as a new file. EsportaIstat opens the source workbook into the shared objWorkBook. It then calls
''' SettaValori for the header and CaricaDatiLista for rows and totals, saves through
''' SalvaFileExcel, and releases Excel in a Finally block. SettaValori reads the module-level
''' objIntestazioneIstat directly, so callers must fill that structure before calling EsportaIstat.
''' </summary>
Module mdlIstat
    Public Structure IntestazioneIstat
        Public progressivo As String
        Public comune As String
        Public tipo_esercizio As String
        Public denominazione As String
        Public n_stelle As String
        Public data_riferimento As String
        Public totPrecedente As String
        Public totArrivati As String
        Public totPresentiGiorno As String
        Public totPartiti As String
        Public totPresentiNotte As String
    End Structure
    ''' <summary>
    ''' Module-level state shared between the caller and SettaValori; nothing in this module assigns
    ''' it.
    ''' </summary>
    Public objIntestazioneIstat As IntestazioneIstat

    Private Sub SettaValori()
        With objWorkBook.Worksheets(1)
            .Cells(71, 8).Value = objIntestazioneIstat.progressivo
            ' Year and Month convert the string to a date, but the day is the first two characters
            ' of the raw string. This assumes a day-first format: a value starting "05/" gives day
            ' "05".
            .Cells(77, 3).Value = Year(objIntestazioneIstat.data_riferimento)
            .Cells(77, 5).Value = Month(objIntestazioneIstat.data_riferimento)
            .Cells(77, 7).Value = Mid(objIntestazioneIstat.data_riferimento, 1, 2)
            .Cells(79, 3).Value = objIntestazioneIstat.comune
            .Cells(81, 3).Value = objIntestazioneIstat.tipo_esercizio
            .Cells(83, 3).Value = objIntestazioneIstat.denominazione
            .Cells(87, 3).Value = objIntestazioneIstat.n_stelle
            .Cells(79, 8).Value = objIntestazioneIstat.totPrecedente
            .Cells(81, 8).Value = objIntestazioneIstat.totArrivati
            .Cells(83, 8).Value = objIntestazioneIstat.totPresentiGiorno
            .Cells(85, 8).Value = objIntestazioneIstat.totPartiti
            .Cells(87, 8).Value = objIntestazioneIstat.totPresentiNotte
        End With
    End Sub
    ''' <summary>
    ''' Each item must have at least four subitems because subitem 0 is skipped and 1 to 3 are
    ''' written. Otherwise indexing throws.
    ''' </summary>
    Private Sub CaricaDatiLista(ByVal lstI As ListView, ByVal lstS As ListView, ByVal strTotAI As String, ByVal strTotPI As String, ByVal strTotAS As String, ByVal strTotPS As String)
        Dim intRigaIniziale As Integer = 93
        Dim intC As Integer = 2
        Dim intCI As Integer = 6
        With objWorkBook.Worksheets(1)
            Dim intR As Integer = intRigaIniziale
            For i As Integer = 0 To lstS.Items.Count - 1
                .Cells(intR, intC).Value = lstS.Items(i).SubItems(1).Text
                .Cells(intR, intC + 1).Value = lstS.Items(i).SubItems(2).Text
                .Cells(intR, intC + 2).Value = lstS.Items(i).SubItems(3).Text
                intR = intR + 1
            Next
            ' Resetting the row makes both lists start at row 93, side by side: lstS in columns
            ' 2–4 and lstI in columns 6–8.
            intR = intRigaIniziale
            For i As Integer = 0 To lstI.Items.Count - 1
                .Cells(intR, intCI).Value = lstI.Items(i).SubItems(1).Text
                .Cells(intR, intCI + 1).Value = lstI.Items(i).SubItems(2).Text
                .Cells(intR, intCI + 2).Value = lstI.Items(i).SubItems(3).Text
                intR = intR + 1
            Next
            ' Totals go to the fixed row 118, under the second and third column of each list's
            ' block, whatever the list lengths.
            intR = 118
            .Cells(intR, intC + 1).Value = strTotAS
            .Cells(intR, intC + 2).Value = strTotPS
            .Cells(intR, intCI + 1).Value = strTotAI
            .Cells(intR, intCI + 2).Value = strTotPI
        End With
    End Sub

    Public Sub EsportaIstat(ByVal strFileSource As String, ByVal strFileDest As String, ByVal lstI As ListView, ByVal lstS As ListView, ByVal strTotAI As String, ByVal strTotPI As String, ByVal strTotAS As String, ByVal strTotPS As String)
        ' If the source is missing or Excel cannot be created, it returns without writing anything
        ' and without raising an error.
        If mdlGenericFunction.FileExists(strFileSource) = False OrElse CreaOggettoExcel() Is Nothing Then Exit Sub
        Try
            objWorkBook = oExcel.Workbooks.Open(strFileSource)

            SettaValori()

            CaricaDatiLista(lstI, lstS, strTotAI, strTotPI, strTotAS, strTotPS)

            SalvaFileExcel(strFileDest)
        Finally
            ' Runs even when opening or saving throws, so the Excel instance is released while the
            ' exception still reaches the caller.
            DistruggiOggettoExcel()
        End Try
    End Sub

End Module
