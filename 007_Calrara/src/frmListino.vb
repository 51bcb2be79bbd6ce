' Declares the controls and form-level state for a designer-generated partial Windows Forms class:
' a tooltip, a toolbar, panels, a data grid, filter combos, option buttons, check boxes and action
' buttons, plus three Boolean flags and two integer constants. Controls declared WithEvents let
' handlers elsewhere in the partial class attach through Handles clauses. The flags and constants
' are private, so only code inside this class reads or sets them.
Imports ADODB
Imports System.Data.OleDb

Imports fgen

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmListino
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' This is the only Public control field and it is not declared WithEvents; every other control
    ''' here is Friend, so it is visible only within the assembly.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkFiltro2 As System.Windows.Forms.CheckBox
    Friend WithEvents imgG1 As System.Windows.Forms.PictureBox
    Friend WithEvents _cmbFiltro_2 As System.Windows.Forms.ComboBox
    Friend WithEvents imgG0 As System.Windows.Forms.PictureBox
    Friend WithEvents optG0 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Typed as clsMyCombo from the imported fgen namespace rather than a standard ComboBox, unlike
    ''' _cmbFiltro_2, so it behaves as that class defines.
    ''' </summary>
    Friend WithEvents _cmbFiltro_3 As fgen.clsMyCombo
    Friend WithEvents optG1 As System.Windows.Forms.RadioButton
    Friend WithEvents btnRicercaEsportaListinoArticolo As System.Windows.Forms.Button
    Friend WithEvents txtNomeListino As System.Windows.Forms.TextBox
    Friend WithEvents chkLstAttivo As System.Windows.Forms.CheckBox
    Friend WithEvents imgLstAttivo As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnRicercaSalvaListino As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnRicercaAnnullaListino As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents panDescrizionePersonalizzata As System.Windows.Forms.Panel
    Friend WithEvents btnRicercaAnnullaDescrizione As System.Windows.Forms.Button
    Friend WithEvents btnRicercaConfermaDescrizione As System.Windows.Forms.Button
    Friend WithEvents btnRicercaPersonalizzaDescrizione As System.Windows.Forms.Button
    Friend WithEvents gridQuantitaArticolo As System.Windows.Forms.DataGridView
    Friend WithEvents lblListinoRiepilogo As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents toolNuovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolModifica As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolElimina As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton

    Private bNew As Boolean         'Flag per inserimento/modifica di un nuovo documento
    Private bListino As Boolean         'Flag che segnala che la frm è stata aperta per h
    Private bCaricamento As Boolean     'Flag per prevenire eventi non correttamente generati in fase di caricamento

    Private Const nRegole As Short = 4  'N° di regole di controllo valorizzate in fase di inserimento

    ''' <summary>
    ''' Declared without an access modifier, so both constants are Private to the class; the two
    ''' bounds differ by 97 (477 - 380).
    ''' </summary>
    Const GRID_LISTINI_MIN As Integer = 380
    Const GRID_LISTINI_MAX As Integer = 477

End Class
