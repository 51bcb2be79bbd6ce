' Exposes entry points that open the movement, deposit, deposit-detail and credit forms, or
' compute a client's deposits, totals and balance. Each method calls inizializzaParametriXAvvio
' first. Exceptions are shown with VisualizzaMessaggioErrore and not rethrown. MostraAcconti
' blocks its caller until the shared flag bChiuso turns True. The balance methods query tblAcconti
' and tblTotali only when bTabelleAcconti accepts the general connection string.
Imports System.Windows.Forms

Public Class cls_Mov

    Public Sub MostraMovimenti(id As Long, nTabSelezionato As Integer)
        Try
            inizializzaParametriXAvvio()

            Dim frmNew As New frmMovimenti
            frmNew.visualizza(id, nTabSelezionato)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
    End Sub

    Public Function MostraAcconti(idpren As Long, idcliente As Long, tipoApertura As String, nTabSelezionato As Short, Optional bModale As Object = Nothing) As String
        Try
            inizializzaParametriXAvvio()

            ' Reset before opening, so a True left over from an earlier form cannot end the wait
            ' loop at once.
            bChiuso = False
            Dim frmNew As New frmAcconti
            ' Only presence matters: any non-Nothing bModale, even False, opens the form with
            ' True.
            If IsNothing(bModale) Then
                frmNew.visualizza(idpren, idcliente, tipoApertura, nTabSelezionato)
            Else
                frmNew.visualizza(idpren, idcliente, tipoApertura, nTabSelezionato, True)
            End If
            ' Pumps Windows messages so the UI stays responsive while waiting for bChiuso to
            ' become True.
            Do Until bChiuso
                Application.DoEvents()
            Loop

            ' Returns the string "True" on success and "False" after an error.
            Return CStr(True)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
            Return CStr(False)
        End Try
    End Function

    Public Sub MostraDettagliAcconti(Optional idcliente As Object = Nothing)
        Try
            inizializzaParametriXAvvio()

            Dim frmNew As New frmDettagliAcconti
            ' A supplied idcliente is passed on as an Object, without conversion.
            If IsNothing(idcliente) Then
                frmNew.visualizza()
            Else
                frmNew.visualizza(idcliente)
            End If

        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
    End Sub

    Public Sub RicavaContoCliente(id As Long, prog As Short, ByRef acconti As Double, ByRef totale As Double, ByRef saldo As Double)
        Try
            inizializzaParametriXAvvio()

            strConn = objConnessioni.strConnGenerale
            ' If this check fails or anything throws, the ByRef outputs keep whatever values the
            ' caller passed in.
            If bTabelleAcconti(strConn) Then
                chiudiConnessione()

                acconti = VuotoNumero(getCampoDaRs("tblAcconti", "cod_cli=" & id, "SUM(acconto)"))
                totale = VuotoNumero(getCampoDaRs("tblTotali", "cod_cli=" & id, "SUM(totale)"))
                ' The balance is total minus deposits: with totale 500 and acconti 200 it is 300,
                ' passed through FormattaInEuro.
                saldo = FormattaInEuro(totale - acconti)
            End If
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
    End Sub

    Public Sub RicavaContoGestioniCliente(id As Long, prog As Short, ByRef acconti As Double, ByRef totale As Double, ByRef saldo As Double, strApplicazioniInstallate As String)
        Try
            inizializzaParametriXAvvio()

            strConn = objConnessioni.strConnGenerale
            If bTabelleAcconti(strConn) Then
                chiudiConnessione()

                Dim tutti As String = ""
                ' Empty entries are skipped. CLng throws on a non-numeric entry, and the Catch
                ' block handles it.
                Dim a_indGest = Split(strApplicazioniInstallate, ";")
                For i As Integer = 0 To UBound(a_indGest)
                    If a_indGest(i) <> "" Then
                        tutti &= " nTab=" & CLng(a_indGest(i)) & " OR "
                    End If
                Next
                ' Cutting the final four characters drops the trailing " OR ". For "3;5;" this
                ' gives " AND ( nTab=3 OR  nTab=5)".
                tutti = " AND (" & getStringaSenzaFinale(tutti, 4) & ")"

                acconti = VuotoNumero(getCampoDaRs("tblAcconti", "cod_cli=" & id & tutti, "SUM(acconto)"))
                totale = VuotoNumero(getCampoDaRs("tblTotali", "cod_cli=" & id & tutti, "SUM(totale)"))
                saldo = FormattaInEuro(totale - acconti)
            End If
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
    End Sub

    Public Sub MostraContiCliente(Optional idcliente As Object = Nothing, Optional idprogramma As Object = Nothing, Optional tipoMov As Object = Nothing)
        Try
            inizializzaParametriXAvvio()

            ' A missing idcliente or tipoMov becomes 0, and idprogramma is forwarded only when
            ' supplied. For example, idcliente 12 alone calls visualizza(12, 0). With all three
            ' missing, the parameterless overload is used.
            Dim frmNew As New frmCrediti
            If IsNothing(idcliente) Then
                If IsNothing(idprogramma) Then
                    If IsNothing(tipoMov) Then
                        frmNew.visualizza()
                    Else
                        frmNew.visualizza(0, CShort(tipoMov))
                    End If
                Else
                    If IsNothing(tipoMov) Then
                        frmNew.visualizza(0, 0, idprogramma)
                    Else
                        frmNew.visualizza(0, CShort(tipoMov), idprogramma)
                    End If
                End If
            Else
                If IsNothing(idprogramma) Then
                    If IsNothing(tipoMov) Then
                        frmNew.visualizza(CLng(idcliente), 0)
                    Else
                        frmNew.visualizza(CLng(idcliente), CShort(tipoMov))
                    End If
                Else
                    If IsNothing(tipoMov) Then
                        frmNew.visualizza(CLng(idcliente), 0, idprogramma)
                    Else
                        frmNew.visualizza(CLng(idcliente), CShort(tipoMov), idprogramma)
                    End If
                End If
            End If
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
    End Sub

End Class
