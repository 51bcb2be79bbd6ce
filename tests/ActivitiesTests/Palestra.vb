''' <summary>
''' The ATTIVITA module, application 1 installed and current (nTab 1), the customer Mario Rossi (cod_cli 1),
''' the room "Sala A" (id 1) and the activities Yoga (id 1, 30 €, max 10) and Pilates (id 2, 20 €).
''' </summary>
Public MustInherit Class Palestra
    Inherits Resort

    Protected Sub New()
        Esegui("update tblApplicazioni set bInstallato=1 where id=1; insert into tblApplicazioniInstallazioni values (1,1);" &
               "insert into tblInstallazioni (id,applicazione) values (1,'CALRARA'),(3,'ATTIVITA');" &
               "insert into tblClienti (cod_cli,nome,cognome) values (1,'Mario','Rossi');" &
               "insert into tblSale (id,descrizione,nTab) values (1,'Sala A',1);" &
               "insert into tblAttivita (id,descrizione,prezzo,nmax,nTab) values (1,'Yoga',30,10,1),(2,'Pilates',20,0,1)")
        Inizializza()
        mdlPublic.strIDUtenteLoggato = "1" ' Amministratore, as after the log-in
    End Sub

End Class
