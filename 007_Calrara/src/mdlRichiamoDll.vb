''' <summary>
''' Thin wrappers that hand customer lookups, account figures, receipt printing and Excel export to
''' the GEST_CD, GEST_MOV and ST_RIC components. Each call creates a new component object, so no
''' state is kept between calls. Any exception is caught and shown through
''' VisualizzaMessaggioErrore, after which the functions return an empty string. Several functions
''' also return an empty string on success and pass their results only through ByRef arguments.
''' </summary>
Friend Module mdlRichiamoDll

    ''' <summary>
    ''' Passed as the second argument of each GEST_CD call, so those calls always receive True.
    ''' </summary>
    Private Function bCertificatoNecessario() As Boolean
        Return True
    End Function

    ' DETTAGLI
    Public Function getIdClienteDip(ByVal ntipo As Short) As String
        'nSTipo = 0 clienti > 1 dipendenti
        Try
            Dim objTmp As New GEST_CD.cls_CD
            ' CStr turns whatever Ricerca returns into text. After an error the caller gets an
            ' empty string, which cannot be told apart from an empty result.
            Return CStr(objTmp.Ricerca(ntipo, bCertificatoNecessario, ""))
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
        Return String.Empty
    End Function

    Public Function getFrmClienti(ByVal ntipo As Short, Optional ByRef id As Object = Nothing) As String
        Try
            Dim objTmp As New GEST_CD.cls_CD
            ' With an id, it is handed on to Mostra; without one, Mostra receives Nothing.
            If IsNothing(id) Then
                Return CStr(objTmp.Mostra(ntipo, bCertificatoNecessario, Nothing))
            Else
                Return CStr(objTmp.Mostra(ntipo, bCertificatoNecessario, id))
            End If
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
        Return String.Empty
    End Function

    ' GESTIONE CONTO CLIENTE 
    Public Function getSaldoTotaleCliente(ByRef id As Long, ByRef prog As Short, ByRef acconti As Double, ByRef totale As Double, ByRef saldo As Double) As String
        Try
            Dim objTmp As New GEST_MOV.cls_Mov
            ' The return value is always empty, so callers must read acconti, totale and saldo
            ' through ByRef instead. After an error these may still hold the caller's own values.
            objTmp.RicavaContoCliente(id, prog, acconti, totale, saldo)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
        Return String.Empty
    End Function

    Public Function getSaldoGestioniCliente(ByRef id As Long, ByRef prog As Short, ByRef acconti As Double, ByRef totale As Double, ByRef saldo As Double) As String
        Try
            Dim objTmp As New GEST_MOV.cls_Mov
            ' Works like getSaldoTotaleCliente, but also passes the shared
            ' stringaApplicazioniInstallate text to the component.
            objTmp.RicavaContoGestioniCliente(id, prog, acconti, totale, saldo, stringaApplicazioniInstallate)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
        Return String.Empty
    End Function

    Public Function getAccontiCliente(ByVal idpren As Long, ByVal idcliente As Long, ByVal tipoApertura As tipoMovimenti, ByVal nTabSelezionato As Short) As String
        Try
            Dim objTmp As New GEST_MOV.cls_Mov
            ' The last argument is always Nothing from this wrapper.
            Return objTmp.MostraAcconti(idpren, idcliente, tipoApertura, nTabSelezionato, Nothing)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
        Return String.Empty
    End Function

    Public Function getMovimentiCliente(ByVal id As Long, ByVal nTabSelezionato As Integer) As String
        Try
            Dim objTmp As New GEST_MOV.cls_Mov
            ' Whatever MostraMovimenti produces stays with it; this wrapper always returns an
            ' empty string.
            objTmp.MostraMovimenti(id, nTabSelezionato)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
        Return String.Empty
    End Function

    ' STAMPE
    Public Sub getStampaRicevuta(ByVal strTitolo As String, ByVal id As Long, ByVal tipoStampa As Short, ByVal nTab As Short, ByVal strTab As String)
        Try
            ' The receipt printer is built with the module-level ricevuta value, while the Excel
            ' export below uses the constructor without arguments.
            Dim objStampa As New ST_RIC.cls_StRic(ricevuta)
            objStampa.StampaReport(strTitolo, id, tipoStampa, nTab, strTab)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
    End Sub

    ' ESPORTAZIONE
    Public Sub getEsportazioneExcel(ByVal rsExport As ADODB.Recordset, ByVal strTitolo As String, Optional strCampi As Object = Nothing)
        Try
            Dim cExp As New ST_RIC.cls_StRic
            ' strCampi stays Nothing unless the caller passes a field list.
            cExp.EsportaExcel(rsExport, strTitolo, strCampi)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
    End Sub

End Module
