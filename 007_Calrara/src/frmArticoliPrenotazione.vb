' Partial designer half of a Windows Forms form: it declares the form's controls and a small set
' of private state fields that the form's other code works with. The controls include a list view
' with an image list, a data grid, text boxes, check boxes, picture boxes and buttons inside group
' boxes. Buttons and picture boxes come in groups with the same suffix (_1, _2, _3); each group
' has browse, cancel and check buttons plus a current and a selected picture box. The constructor
' calls InitializeComponent, and Dispose releases the components container before handing off to
' the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmArticoliPrenotazione
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Declaring a control WithEvents lets Handles clauses attach handlers to it, and assigning a
    ''' new instance to the field moves those handlers to the new object.
    ''' </summary>
    Public WithEvents txtAccessorioAssociato As System.Windows.Forms.TextBox
    Public WithEvents imgAnteprimaIconaUsata As System.Windows.Forms.PictureBox
    Friend WithEvents lstFile As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents imgFileAnteprima As System.Windows.Forms.ImageList
    Friend WithEvents lblIconaSelezionata As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkUsaIconaLibero As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A DataGridView, unlike the TextBox declared next, which is a plain TextBox despite its name.
    ''' </summary>
    Friend WithEvents msAccessori As System.Windows.Forms.DataGridView
    Friend WithEvents fraDettagli As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents fraIconeUsate As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSceltaAnnulla As System.Windows.Forms.Button
    Friend WithEvents cmdSceltaConferma As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The _1, _2 and _3 suffixes mark which group a control belongs to, so handlers can tell
    ''' groups apart by the suffix.
    ''' </summary>
    Friend WithEvents _cmdRicercaNuovo_1 As System.Windows.Forms.Button
    Friend WithEvents _cmdRicercaModifica_1 As System.Windows.Forms.Button
    Friend WithEvents _cmdSceltaAggiorna_1 As System.Windows.Forms.Button
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents cmbAccessorio As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMaxOccupanti As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents chkUsaIconaOccupatoPagato As System.Windows.Forms.CheckBox
    Friend WithEvents _cmdRicercaSfogliaIcone_2 As System.Windows.Forms.Button
    Friend WithEvents _cmdSceltaAnnullaIco_2 As System.Windows.Forms.Button
    Friend WithEvents _cmdCheckIconeUsate_2 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents _imgAttuale_2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents _imgSelezionata_2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents chkUsaIconaOccupato As System.Windows.Forms.CheckBox
    Friend WithEvents _cmdRicercaSfogliaIcone_3 As System.Windows.Forms.Button
    Friend WithEvents _cmdSceltaAnnullaIco_3 As System.Windows.Forms.Button
    Friend WithEvents _cmdCheckIconeUsate_3 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents _imgAttuale_3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents _imgSelezionata_3 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkUsaIconaOccupatoNonPagato As System.Windows.Forms.CheckBox
    Friend WithEvents _cmdRicercaSfogliaIcone_1 As System.Windows.Forms.Button
    Friend WithEvents _cmdSceltaAnnullaIco_1 As System.Windows.Forms.Button
    Friend WithEvents _cmdCheckIconeUsate_1 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents _imgAttuale_1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents _imgSelezionata_1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label

    ''' <summary>
    ''' No initializer, so it starts as False until the form's other code sets it.
    ''' </summary>
    Private bNew As Boolean

    ''' <summary>
    ''' The path and flag fields are numbered 0 to 3, while the grouped controls above use only
    ''' suffixes 1 to 3. The paths start as empty strings rather than Nothing.
    ''' </summary>
    Private pathOccupato_0 As String = ""
    Private pathOccupato_1 As String = ""
    ''' <summary>
    ''' The explicit False gives the same value as the Boolean default.
    ''' </summary>
    Private bIconeUsate_0 As Boolean = False
    Private bIconeUsate_1 As Boolean = False
    Private pathOccupato_2 As String = ""
    Private pathOccupato_3 As String = ""
    Private bIconeUsate_2 As Boolean = False
    Private bIconeUsate_3 As Boolean = False

    ''' <summary>
    ''' Held as a String rather than an integer, and starts empty.
    ''' </summary>
    Private tmpIndexSelezionato As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form is constructed first, so its handle machinery exists before
        ' InitializeComponent sets up the controls.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call; on the finalizer path it is False,
        ' and other managed objects must not be touched then.
        If Disposing Then
            ' The container can be Nothing when no component was ever registered in it, so it is
            ' checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the base form always releases its own resources and child
        ' controls.
        MyBase.Dispose(Disposing)
    End Sub

End Class
