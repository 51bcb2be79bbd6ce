''' <summary>
''' The booking tests' database (see Resort) holds the customers Mario Rossi (1) and Anna Bianchi (2),
''' the numbered article Ombrellone (1, category Spiaggia) at places 1, 2 and 3 of the map, the seasons
''' (low May-June, mid July, high August) and the active price list 1 with the entry "Ombrellone
''' giornaliero" (1) at 10, 15 and 20 € a day; the map settings are loaded as after login.
''' </summary>
Public MustInherit Class Spiaggia
    Inherits Resort

    Protected Sub New()
        Esegui("insert into tblInstallazioni (id,applicazione) values (1,'CALRARA');" &
               "insert into tblClienti (cod_cli,nome,cognome) values (1,'Mario','Rossi'),(2,'Anna','Bianchi');" &
               "insert into tblCategorieArticoli (id,descrizione,nTab) values (1,'Spiaggia',1);" &
               "insert into tblArticoliPrenotazione (idaccessorio,descrizione,colore,quantita,bNumero,bDisattivato,usaIcona,max_occupanti,idcat,nTab) values (1,'Ombrellone','255',0,1,0,-1,4,1,1);" &
               "insert into tblSituazioneAccessori (riga,colonna,tipo,cod_accessorio,visualizzato,occupato,idpren,nTab) values (0,0,1,1,'1',0,0,1),(0,1,1,2,'2',0,0,1),(0,2,1,3,'3',0,0,1);" &
               "insert into tblStagioni (descrizione,dal1,al1,attiva1,attiva2,nTab) values ('bassa','01/05','30/06',1,0,1),('media','01/07','31/07',1,0,1),('alta','01/08','31/08',1,0,1);" &
               "insert into tblListaListini (id,descrizione,bAttivo,nTab) values (1,'Estate',1,1);" &
               "insert into tblListino (idrif,descrizione,idarticolo,quantita,ore,idfascia,idformula,giorno,idsettore,prezzo1,prezzo2,prezzo3,nTab) values (1,'Ombrellone giornaliero','-1;','-1;',0,0,0,0,0,'10,00','15,00','20,00',1)")
        Inizializza()
        mdlPublic.getImpostazioni()
    End Sub

    ''' <summary>
    ''' In the wizard open from dal to al: picks Ombrellone in the tree and its price-list entry,
    ''' adds it, goes on to the places, where the map opens on the row without a place.
    ''' </summary>
    Friend Shared Sub AggiungiOmbrellone(ByVal f As frmPrenotazione)
        Dim nodo As TreeNode = f.treeCat.Nodes("1").Nodes("1")
        Evento(f.treeCat, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(nodo, MouseButtons.Left, 1, 0, 0))
        Clic(f.msListino, 0, 0)
        f.btnAggiungi.PerformClick()
        f._cmdRicercaSpostamento_1.PerformClick()
    End Sub

    ''' <summary>A new booking for Mario Rossi of place posto from dal to al, saved; returns the wizard.</summary>
    Friend Function Prenota(ByVal dal As Date, ByVal al As Date, ByVal posto As Integer) As frmPrenotazione
        Dim f As frmPrenotazione = Calrara.My.MyProject.Forms.frmPrenotazione
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                PrenotaInPeriodoSel(dal, al, "1", Nothing, 1)
                AggiungiOmbrellone(f)
                Clic(f.msMappaArticoli, posto - 1, 0)
                f._cmdRicercaSpostamento_1.PerformClick()
            End Sub)
        Return f
    End Function

    ''' <summary>Closes the wizard with the close button, answering yes.</summary>
    Friend Sub Chiudi(ByVal f As frmPrenotazione)
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub() f.cmdRicercaEsci.PerformClick())
    End Sub

End Class
