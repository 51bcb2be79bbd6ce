' Declares the controls and private state of a Windows Forms form and holds no logic of its own.
' The DesignerGenerated attribute marks the class as maintained by the Forms designer, so hand
' edits to these declarations can be overwritten. Fields declared WithEvents can have their events
' bound by Handles clauses on methods of the class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmIngressi
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' ToolTip1 is Public and not WithEvents, so other code can reach it but Handles clauses cannot
    ''' bind to its events; because the class is Friend, that reach stops at the assembly.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents imgOrd As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents panArchivio As System.Windows.Forms.Panel
    Friend WithEvents panRegistrazione As System.Windows.Forms.Panel
    Friend WithEvents panPrenotazioni As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' One of three separate objCercaCliente instances (see also 28 and 38), so each handler must
    ''' name the one it targets.
    ''' </summary>
    Friend WithEvents ObjCercaCliente2 As objCercaCliente
    Friend WithEvents btnRicercaCambioPeriodo As System.Windows.Forms.Button
    Friend WithEvents panSale As System.Windows.Forms.Panel
    Friend WithEvents panSaleArchivio As System.Windows.Forms.Panel
    ''' <summary>
    ''' A checkbox column, so its cells hold check states rather than the text the following columns
    ''' hold.
    ''' </summary>
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodCli As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObjCercaCliente3 As objCercaCliente
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents StampaElencoVisualizzatoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampaRicevutaDellingressoSelezionatoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObjCercaCliente1 As objCercaCliente
    Friend WithEvents panIngressiLimitati As System.Windows.Forms.Panel
    ''' <summary>
    ''' The only DataGridView declared here; these declarations alone do not tie the column fields
    ''' above to any grid.
    ''' </summary>
    Friend WithEvents dgvIngressiLimitati As System.Windows.Forms.DataGridView
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Plain private fields, not controls: they keep state between event handlers and start at
    ''' their type defaults (False, Nothing, or 0 for idsala) until assigned.
    ''' </summary>
    Private bNew As Boolean
    Private bSaldato As Boolean
    Private tmpidingresso As String
    Private strCodice As String
    Private idsala As Integer
End Class
