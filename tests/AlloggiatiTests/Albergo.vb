''' <summary>
''' The ALLOGGIATI module (its guest types, countries, towns and documents come with the schema) and
''' tab 1. The trial's notice gets the queued answers too.
''' </summary>
Public MustInherit Class Albergo
    Inherits Resort

    Protected ReadOnly oggi As String = Today.ToString("dd/MM/yyyy")

    Protected Sub New()
        Esegui("insert into tblInstallazioni (id,applicazione) values (1,'CALRARA'),(4,'ALLOGGIATI')")
        Inizializza()
        mdlPublic.inizializzaAlloggiati()
        Avvisi.Add(GetType(frmMsgDemo))
    End Sub

    ''' <summary>
    ''' Customer 1: Mario Rossi, head of family (card 1, living in Rome), and his daughter Lucia,
    ''' born in France (card 2, no residence or document), with the stays given as "id,'data_in'".
    ''' </summary>
    Protected Sub Ospiti(ParamArray soggiorni() As String)
        Esegui("insert into tblClienti (cod_cli,nome,cognome) values (1,'Mario','Rossi');" &
               "insert into tblAlloggiatiSchedeAlloggiati values " &
               "(1,1,'CAPO FAMIGLIA','Rossi','Mario','M','1970-05-04 00:00:00','ROMA','RM','ITALIA','ITALIA','ROMA','RM','ITALIA','Via Roma 1','CARTA DI IDENTITA''','AB123','ROMA','RM',1)," &
               "(2,1,'FAMILIARE','Rossi','Lucia','F','2005-09-10 00:00:00','','','FRANCIA','ITALIA',null,null,null,null,null,null,null,null,0)")
        For Each s As String In soggiorni
            Esegui("insert into tblAlloggiatiCheck (id,data_in,ora_in,data_out,ora_out) values (" & s & ",'10:00','','')")
        Next
    End Sub

    ''' <summary>Runs passo while the first modal form of type T that it opens gets azione.</summary>
    Protected Overloads Sub Con(Of T As Form)(ByVal passo As Action, ByVal azione As Action(Of T))
        Azioni(GetType(T)) = Sub(f) azione(f)
        Con(passo)
    End Sub

    ''' <summary>Types the name into a file dialog and confirms it, as the user does.</summary>
    Protected Shared Sub Salva(ByVal d As Form, ByVal file As String)
        Const privato As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim dialogo As Object = d.GetType().GetField("owner", privato).GetValue(d)
        DirectCast(GetType(FileDialog).GetField("fileNameComboBox", privato).GetValue(dialogo), ComboBox).Text = file
        DirectCast(d.AcceptButton, Button).PerformClick()
    End Sub

End Class
