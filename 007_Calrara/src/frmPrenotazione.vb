' Declares part of a Windows Forms form: its event-bound controls, private fields that hold the
' values of the current selection, and the constructor and Dispose override. The constructor
' builds the controls through InitializeComponent, and Dispose releases the designer's component
' container before the base form cleans up.
#Region "Imports"

Imports System.Speech.Synthesis

#End Region

Partial Friend Class frmPrenotazione
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form

    Public WithEvents _Label1_2 As Label
    Public WithEvents _chkRegole_1 As CheckBox
    Public WithEvents cmbFasciaOraria As fgen.clsMyCombo
    Public WithEvents _imgRegole_1 As PictureBox
    Public WithEvents _chkRegole_0 As CheckBox
    Public WithEvents cmbOre As ComboBox
    Public WithEvents _imgRegole_0 As PictureBox
    Public WithEvents cmbSettore As fgen.clsMyCombo
    Public WithEvents _chkRegole_3 As CheckBox
    Public WithEvents _imgRegole_3 As PictureBox
    Public WithEvents cmdSceltaAzzeraConto As Button
    Public WithEvents _cmdSceltaZoom_1 As Button
    Public WithEvents _cmdSceltaZoom_0 As Button
    Public WithEvents _Label1_4 As Label
    Public WithEvents lblPrzScontato As Label
    Public WithEvents lblSconto As Label
    Public WithEvents _Label1_3 As Label
    Public WithEvents cmdRicercaApplicaSconto As Button

#Region "Variabili"

    Private bPuoUscire As Short = -1
    Public bCaricamento As Boolean = False
    Private articoloCorrente As String = ""
    Private rigaCorrente As String = ""
    Private dalleCorrente As String = ""
    Private alleCorrente As String = ""
    Private settoreCorrente As String = ""
    Private tipoArticoloCorrente As String = ""
    Private idArticoloCorrente As String = ""
    Private paccoCorrente As String = ""
    ''' <summary>
    ''' Starts at 1, while the other quantity fields start as empty strings.
    ''' </summary>
    Private quantitaCorrente As Integer = 1
    Private quantitaSelezionataCorrente As String = ""
    Private quantitaTotaleCorrente As String = ""
    Private bSaldataCorrente As Boolean = False
    ''' <summary>
    ''' The amount is held as text, with "0" as its starting value rather than an empty string.
    ''' </summary>
    Private contoListino As String = "0"
    Private nGiorni As Integer = 0
    Private fase As Short = 0

    Private strTitoloForm As String = "Creazione guidata prenotazioni"
    Private strIDCliente As String = ""
#End Region

    ''' <summary>
    ''' With Just My Code enabled, the debugger steps over this member.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Components are disposed only on an explicit Dispose; a finalizer call passes False and
        ' skips them.
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed in both cases.
        MyBase.Dispose(Disposing)
    End Sub

End Class
