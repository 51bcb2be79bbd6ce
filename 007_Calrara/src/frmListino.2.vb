' Partial form class holding a price-list form's public state fields and its control declarations.
' The constructor runs InitializeComponent, which must assign the controls before anything uses
' them. The Dispose override releases the components container before handing off to the base
' Form. Declaring each control WithEvents lets handler methods attach to it through Handles
' clauses.
Partial Friend Class frmListino
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both temporary identifiers start as empty strings rather than Nothing, so comparing or
    ''' concatenating them before assignment cannot raise a null reference.
    ''' </summary>
    Public tmpIdArticolo As String = ""
    Public tmpStringaId As String = ""

    ''' <summary>
    ''' These public selection fields can be read or set by any code holding the form instance; they
    ''' keep "" and 0 until assigned.
    ''' </summary>
    Public strListinoSelezionato As String = ""
    Public idListinoSelezionato As Integer = 0

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call, so the components container is
        ' released only then and never from the finalizer path.
        If Disposing Then
            ' The check covers a form whose components container was never created.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether or not Disposing is True, so Form always gets to release its
        ' own resources.
        MyBase.Dispose(Disposing)
    End Sub

    ''' <summary>
    ''' With WithEvents, assigning a new control to one of these fields moves any Handles-bound
    ''' handlers onto that new control.
    ''' </summary>
    Public WithEvents Frame2 As System.Windows.Forms.Panel
    Public WithEvents _tabListino_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents txtArticoliSelezionati As System.Windows.Forms.TextBox
    Public WithEvents chkSelMultipla As System.Windows.Forms.CheckBox
    Public WithEvents imgSelMultipla As System.Windows.Forms.PictureBox
    Public WithEvents Frame3 As System.Windows.Forms.Panel
    Public WithEvents _tabListino_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents _cmdRicercaNuovo_3 As System.Windows.Forms.Button
    Public WithEvents cmbSettore As fgen.clsMyCombo
    Public WithEvents _cmdRicercaModifica_3 As System.Windows.Forms.Button
    Public WithEvents _cmdSceltaAggiorna_3 As System.Windows.Forms.Button
    Public WithEvents _cmdRicercaNuovo_1 As System.Windows.Forms.Button
    Public WithEvents cmbFasciaOraria As fgen.clsMyCombo
    Public WithEvents _cmdRicercaModifica_1 As System.Windows.Forms.Button
    Public WithEvents _cmdSceltaAggiorna_1 As System.Windows.Forms.Button
    Public WithEvents cmbGiorno As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Numbered names such as _optG_0 and _optG_1 are separate fields, not array elements, so each
    ''' control must be referenced by its own name.
    ''' </summary>
    Public WithEvents _optG_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optG_1 As System.Windows.Forms.RadioButton
    Public WithEvents cmbFormule As fgen.clsMyCombo
    Public WithEvents _cmdRicercaNuovo_2 As System.Windows.Forms.Button
    Public WithEvents _cmdRicercaModifica_2 As System.Windows.Forms.Button
    Public WithEvents _cmdSceltaAggiorna_2 As System.Windows.Forms.Button
    Public WithEvents _imgG_1 As System.Windows.Forms.PictureBox
    Public WithEvents _imgG_0 As System.Windows.Forms.PictureBox
    Public WithEvents fraGiorni As System.Windows.Forms.GroupBox
    Public WithEvents _chkRegole_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chkRegole_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chkRegole_2 As System.Windows.Forms.CheckBox
    Public WithEvents cmbOre As System.Windows.Forms.ComboBox
    Public WithEvents _cmbPrezzo_0 As System.Windows.Forms.ComboBox
    Public WithEvents _chkRegole_3 As System.Windows.Forms.CheckBox
    Public WithEvents _cmbPrezzo_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbPrezzo_2 As System.Windows.Forms.ComboBox
    Public WithEvents _lblPrezzo_2 As System.Windows.Forms.Label
    Public WithEvents _lblPrezzo_1 As System.Windows.Forms.Label
    Public WithEvents _imgRegole_3 As System.Windows.Forms.PictureBox
    Public WithEvents _imgRegole_0 As System.Windows.Forms.PictureBox
    Public WithEvents _imgRegole_1 As System.Windows.Forms.PictureBox
    Public WithEvents _imgRegole_2 As System.Windows.Forms.PictureBox
    Public WithEvents _lblPrezzo_0 As System.Windows.Forms.Label
    Public WithEvents fraRegole As System.Windows.Forms.Panel
    Public WithEvents _tabListino_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents Frame10 As System.Windows.Forms.Panel
    Public WithEvents _tabListino_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents tabListino As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Shared handling for numbered buttons has to be wired through Handles clauses or AddHandler,
    ''' since nothing here groups them.
    ''' </summary>
    Public WithEvents _cmdSceltaSpostamento_1 As System.Windows.Forms.Button
    Public WithEvents _cmdSceltaSpostamento_0 As System.Windows.Forms.Button
    Public WithEvents cmdRicercaEsci As System.Windows.Forms.Button
End Class
