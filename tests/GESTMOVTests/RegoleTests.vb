''' <summary>The rules that the movement lists rest on: the WHERE of the filters and the balance of a row.</summary>
Public Class RegoleTests

    Public Sub New()
        ' Amounts are parsed and shown with Italian separators, so "1.250,50" reads as 1250.50.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
    End Sub

    <Fact>
    Public Sub FiltriNellaWhereDeiMovimenti()
        ' These are shared globals, so each one is reset. With every filter at 0 and the date
        ' query off, only the tab condition remains, with a leading space.
        idLstProgramma = 3 : nTempo = 0 : nMov = 0 : nPagam = 0 : codCliente = 0 : nTipoIngresso = 0
        bNonEseguireQueryData = True
        Assert.Equal(" WHERE tblNoleggi.nTab=3", getStrWhere("tblNoleggi", 2, tipoMovimenti.NOLEGGIO))

        nMov = 1 : nPagam = 2 : codCliente = 5 : nTipoIngresso = 2 : bNonEseguireQueryData = False
        ' A range from 30 to 31 December ends with "< 01/01/2025", the day after the end, across
        ' the year boundary. The date literals use month/day order whatever the culture.
        dataDa = New Date(2024, 12, 30) : dataA = New Date(2024, 12, 31)
        Assert.Equal("WHERE tblIngressi.terminata=false AND tblIngressi.saldato=false AND tblIngressi.cod_cli=5 AND " &
                     " (tblIngressi.data >= #12/30/2024# AND tblIngressi.data < #01/01/2025#) AND tblIngressi.nTab=3 AND tblIngressi.bImpronta=true",
                     getStrWhere("tblIngressi", 2, tipoMovimenti.INGRESSO))
    End Sub

    <Fact>
    Public Sub SaldoDellaRigaDagliImportiInTesto()
        Dim g As New DataGridView
        disegnaGriglia(g)
        ' Column 4 is rewritten as the total minus the paid amount, or the discounted total when
        ' one is given. For A, 100 - 50 = 50 is DEBITO. For B, 80 - 90 = -10 is CREDITO. C, with
        ' empty paid and a total of 0, is SALDATO. D, with nothing paid, keeps 1.250,50.
        ScriviInGriglia(g, "A", "", "", "", "50,00", "100,00", "", "", "1", "11", "", "", 0, "1", "")
        ScriviInGriglia(g, "B", "", "", "", "90,00", "100,00", "", "", "2", "11", "20%", "80,00", 0, "1", "")
        ScriviInGriglia(g, "C", "", "", "", "", "0", "", "", "3", "11", "", "", 0, "1", "")
        ScriviInGriglia(g, "D", "", "", "", "", "1.250,50", "", "", "4", "11", "", "", 0, "1", "")
        Dim saldi = g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(4).Value & " " & r.Cells(8).Value)
        Assert.Equal({"50,00 DEBITO", "-10,00 CREDITO", "0,00 SALDATO", "1.250,50 DEBITO"}, saldi)
    End Sub

End Class
