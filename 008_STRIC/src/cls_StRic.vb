' Offers entry points for printing a receipt report, printing or exporting a DataGridView, and
' exporting an ADODB Recordset or a grid to Excel. Every public method first calls
' inizializzaParametriXAvvio. It then hands the work to a form or to StampaGriglia or ToExcel. Any
' exception becomes a message through VisualizzaMessaggioErrore instead of being rethrown.
' StampaGridScissa asks frmStampaEsporta for the action and branches on the string it returns.
Imports ADODB
Imports Microsoft.VisualBasic
Imports System.Windows.Forms

Public Class cls_StRic
    ''' <summary>
    ''' Keeps the caller's rows in ricToPrint; the parameterless constructor below leaves it Nothing
    ''' instead.
    ''' </summary>
    Sub New(ricevuta As List(Of RigaRicevuta))
        ricToPrint = ricevuta
    End Sub
    ''' <summary>
    ''' For exports, and for receipts whose rows the database gives.
    ''' </summary>
    Sub New()
        ricToPrint = Nothing
    End Sub

    Public Sub StampaReport(strTitolo As String, id As Long, tipoStampa As Short, nTabSelezionato As Short, strTabSelezionato As String)
        Try
            'inizializzo parametri Db e Remoti
            inizializzaParametriXAvvio()

            ' A new form is created on each call, and the title, id, print type and selected tab
            ' values go unchanged to visualizzaReport.
            Dim frmPre As New frmStampaRicevuta
            frmPre.visualizzaReport(strTitolo, id, tipoStampa, nTabSelezionato, strTabSelezionato)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
    End Sub

    Public Sub StampaGridScissa(msGrid As DataGridView, strTit As String, bOriz As Boolean, Optional mar As Object = Nothing, Optional bCol As Object = Nothing, Optional bPrivacy As Boolean = False)
        Try
            'inizializzo parametri Db e Remoti
            inizializzaParametriXAvvio()

            Dim frmScelta As New frmStampaEsporta
            Dim strScelta As String
            strScelta = frmScelta.visualizza(strTit)

            ' These strings must match the values frmStampaEsporta returns exactly. If the user
            ' cancels, the result is "annulla"; if the dialog is closed without a button, it is an
            ' empty string. Either result falls through every branch and does nothing.
            If strScelta = "stampa" Then
                ' The privacy flag is set on objStampa rather than passed as an argument, so it
                ' must be in place before StampaGriglia runs.
                objStampa.bPrivacy = bPrivacy
                StampaGriglia(msGrid, strTit, "", bOriz, True)
            ElseIf strScelta = "esporta" Then
                'esporta dati gridview
                ToExcel(msGrid, strTit, Nothing)
            ElseIf strScelta = "anteprima" Then
                Dim ppage As New PrintPreviewDialog
                Dim doc As New Drawing.Printing.PrintDocument()
                'PrintPreview dimensioni schermo
                ppage.SetBounds(0, 0, Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                ppage.Document = doc
                ppage.ShowDialog()
            End If
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
    End Sub
    Public Sub StampaGridScissaDiretta(msGrid As DataGridView, strTit As String, bOriz As Boolean, nStampa As Int32, bFineStampe As Boolean, Optional mar As Object = Nothing, Optional bCol As Object = Nothing, Optional bPrivacy As Boolean = False)
        Try
            'inizializzo parametri Db e Remoti
            inizializzaParametriXAvvio()

            ' TIPO DI STAMPA
            ' 1 - GRIGLIA
            ' 2 - LISTINO
            If nStampa = 1 Then
                objStampa.bPrivacy = bPrivacy
                StampaGriglia(msGrid, strTit, "", bOriz, True)
            Else
                objStampa.bPrivacy = bPrivacy
                StampaGriglia(msGrid, strTit, "", bOriz, True)
            End If
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
    End Sub
    Public Sub EsportaExcel(rsExport As Recordset, strTitolo As String, Optional strCampi As Object = Nothing)
        Try
            'inizializzo parametri Db e Remoti
            inizializzaParametriXAvvio()
            ' strCampi is passed through unchanged and is Nothing when the caller omits it.
            ToExcel(rsExport, strTitolo, strCampi)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the Recordset overload; the overload is picked by the type of the first
    ''' argument.
    ''' </summary>
    Public Sub EsportaExcel(ms As DataGridView, strTitolo As String, Optional strCampi As Object = Nothing)
        Try
            'inizializzo parametri Db e Remoti
            inizializzaParametriXAvvio()
            ToExcel(ms, strTitolo, strCampi)
        Catch ex As Exception
            VisualizzaMessaggioErrore(ex.Message)
        End Try
    End Sub

End Class
