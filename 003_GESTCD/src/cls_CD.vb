Imports System
Imports Microsoft.VisualBasic



''' <summary>
''' COM callers create this class through this ProgId, so changing the string breaks their
''' CreateObject calls.
''' </summary>
<System.Runtime.InteropServices.ProgId("cls_CD_NET.cls_CD")> _
Public Class cls_CD
    ''' <summary>
    ''' Ricerca clienti per visualizzare le paghe alloggio e mensa in back office
    ''' </summary>
    Public Function Ricerca(ByRef nTipoApertura As Short, Optional ByRef bCertificato As Boolean = False, Optional ByVal id As String = "")
        Call inizializzaParametriXAvvio()
        Dim frmT As New GEST_CD.frmClienteDip
        ' Unlike Mostra, an explicit False is honoured here and leaves the third argument at the
        ' default of visualizza.
        If bCertificato = False Then
            Return frmT.visualizza(nTipoApertura, True, , id)
        Else
            Return frmT.visualizza(nTipoApertura, True, True, id)
        End If
    End Function

    ''' <summary>
    ''' Mostra le paghe
    ''' </summary>
    Public Function Mostra(ByRef nTipoApertura As Short, Optional ByRef bCertificato As Object = Nothing, Optional ByRef id As Object = Nothing)
        Call inizializzaParametriXAvvio()
        Dim frmT As New GEST_CD.frmClienteDip
        ' Any value passed in bCertificato, even a boxed False, selects the certified view. Only
        ' an omitted argument or Nothing leaves it off.
        If IsNothing(bCertificato) = True Then
            Return frmT.visualizza(nTipoApertura, , , id)
        Else
            Return frmT.visualizza(nTipoApertura, , True, id)
        End If
        
    End Function

    ''' <summary>
    ''' Stampa il report del Cliente corrente.<br>La variabile IdCliente DEVE essere predefinita in modo da avere il riferimento con il cliente<br></br><ul>Possibili scelte</ul> stampa solo alloggio, stampa solo mensa, stampa alloggio e mensa, mostra come scrivere fattura, mostra le prese in carico
    ''' </summary>
    ''' <remarks>La variabile IdCliente DEVE essere predefinita in modo da avere il riferimento con il cliente</remarks>
    Public Function Stampa(ByRef nTipoApertura As Short, Optional ByRef bCertificato As Object = Nothing)
        Call inizializzaParametriXAvvio()
        Dim frmT As New GEST_CD.frmStampa
        ' Same rule as in Mostra: a passed False still sets the third flag to True, and only
        ' Nothing leaves it False.
        If IsNothing(bCertificato) = True Then
            Return frmT.visualizza(nTipoApertura, False, False)
        Else
            Return frmT.visualizza(nTipoApertura, False, True)
        End If
       
    End Function

    ''' <summary>
    ''' Verifica se la tessera è già registrata ad un cliente: restituisce l'id del cliente oppure semplicemente la frase "presente"
    ''' </summary>
    Public Function IsTesseraRegistrataAlCliente(ByRef nTipoApertura As Short, Optional ByRef bCertificato As Object = Nothing, Optional ByVal cod_tessera As String = "")
        Call inizializzaParametriXAvvio()
        Return IsTesseraAssociataACliente(cod_tessera)
    End Function
    ''' <summary>
    ''' Registra la tessera al cliente
    ''' </summary>
    Public Function RegistraTesseraCliente(ByRef nTipoApertura As Short, Optional ByRef bCertificato As Object = Nothing, Optional ByVal idcliente As String = "", Optional ByVal cod_tessera As String = "", Optional ByVal tessera As String = "")
        Call inizializzaParametriXAvvio()
        Return AssociaTesseraCliente(idcliente, cod_tessera, nTipoApertura, tessera)
    End Function
End Class
