Imports Backup_Calrara

Public Class CompressioneTests

    <Fact>
    Public Sub ComprimiPoiDecomprimiRestituisceGliStessiByte()
        Dim cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(cartella)
        Dim originale As String = IO.Path.Combine(cartella, "dbCalrara.mdb")
        Dim archivio As String = IO.Path.Combine(cartella, "dbCalrara.zip")
        Dim ripristinato As String = IO.Path.Combine(cartella, "ripristinato.mdb")
        Dim dati(70000) As Byte
        Dim rnd As New Random(7)
        rnd.NextBytes(dati)
        IO.File.WriteAllBytes(originale, dati)

        mdlCompressione.Comprimi(originale, archivio)
        mdlCompressione.Decomprimi(archivio, ripristinato)

        Assert.Equal(dati, IO.File.ReadAllBytes(ripristinato))
        IO.Directory.Delete(cartella, True)
    End Sub

End Class
