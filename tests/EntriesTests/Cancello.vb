''' <summary>
''' The entry rules: Amministratore logged in on tab 1 (installed, open all day), the customers Mario
''' Rossi (1, fingerprint 0001) and Anna Bianchi (2), and today's booking 1 of Mario with 3 entries left.
''' </summary>
Public MustInherit Class Cancello
    Inherits Resort

    Protected ReadOnly oggi As String = Date.Today.ToString("yyyy-MM-dd 00:00:00")

    Protected Sub New()
        Esegui("insert into tblInstallazioni (id,applicazione) values (1,'CALRARA'),(2,'IMPRONTE');" &
               "update tblApplicazioni set bInstallato=1, dalle='1899-12-30 00:00:00', alle='1899-12-30 23:59:00' where id=1;" &
               "insert into tblClienti (cod_cli,nome,cognome,idtemplate,cancellato) values (1,'Mario','Rossi','0001',0),(2,'Anna','Bianchi','',0);" &
               "insert into tblListino (idlistino,idrif,descrizione,idformula,idfascia,nTab) values (1,1,'Ingresso',0,0,1);" &
               "insert into tblPrenotazioni (idpren,cod_cli,dal,al,nTab,bBloccata,noteBlocco,nIngressi,nIngressiRimanenti,nAzzeramento,terminata) values (1,1,'" & oggi & "','" & oggi & "',1,0,'',3,3,0,0);" &
               "insert into tblPrenotazioniArticoli (idpren,idlistino,descrizione,nquant,dalle,alle) values (1,1,'Ingresso',1,'','');" &
               "insert into tblPrenotazioniDate (idpren,data) values (1,'" & oggi & "')")
        Inizializza()
        mdlParametriDaMain.getApplicazioniInstallate(mdlPublic.stringaApplicazioniInstallate)
        mdlPublic.strIDUtenteLoggato = "1"
        mdlImpronte.setNomePC()
    End Sub

    ''' <summary>Enables rule idregola for Amministratore.</summary>
    Protected Sub Regola(ByVal idregola As Integer)
        Esegui("insert into tblRegoleUtenti (idutente,idregola,bAbilitato,valore) values (1," & idregola & ",1,'')")
    End Sub

End Class
