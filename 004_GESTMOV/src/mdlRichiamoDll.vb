Module mdlRichiamoDll

    Private Function bCertificatoNecessario() As Boolean
        Return True
    End Function

    Public Function getIdClienteDip(ByVal ntipo As Short) As String
        Try
            Dim objTmp As New GEST_CD.cls_CD
            Return CStr(objTmp.Ricerca(ntipo, bCertificatoNecessario, ""))
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
        Return String.Empty
    End Function

    Public Function getFrmClienti(ByVal ntipo As Short, Optional ByRef id As Object = Nothing) As String
        Try
            Dim objTmp As New GEST_CD.cls_CD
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

    Public Sub getStampaRicevuta(ByVal strTitolo As String, ByVal id As Long, ByVal tipoStampa As Short, ByVal nTab As Short, ByVal strTab As String)
        Try
            Dim objStampa As New ST_RIC.cls_StRic
            objStampa.StampaReport(strTitolo, id, tipoStampa, nTab, strTab)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
    End Sub

End Module
