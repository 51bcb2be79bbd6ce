' Declares the entry form's designer controls and provides two entry points that prepare the form
' before showing it. visualizza opens the archive view and either loads an existing entry by id or
' marks the form as new, while visualizzaPerIngressoManuale opens the registration view for a new
' entry already tied to a customer code. Both share the same steps: show a waiting form, store the
' room id in idsala, dock the panels, reset the period dates, status and type combo, fill the room
' combo, and update the time-change buttons before closing the waiting form and calling Show.
Imports System.Data.SqlClient
Imports System.IO.Ports

Partial Friend Class frmIngressi
    Inherits System.Windows.Forms.Form

#Region "Codice generato da Progettazione Windows Form "
    Public WithEvents toolApriVarco As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Public WithEvents dtPeriodo_1 As System.Windows.Forms.Label
    Public WithEvents dtPeriodo_0 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents lblSale As System.Windows.Forms.Label
    Public WithEvents cmbSale As fgen.clsMyCombo
    Public WithEvents cmbSaleArchivio As fgen.clsMyCombo
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton17 As ToolStripDropDownButton
    Public WithEvents Label15 As Label
    Public WithEvents cmdRicercaConferma As Button
    Public WithEvents cmdRicercaAnnulla As Button
    Public WithEvents Label18 As Label
    Public WithEvents ToolStripButton12 As ToolStripButton
#End Region

    ''' <summary>
    ''' A missing id means a new entry; any other id must convert with CInt, and idsalaingresso
    ''' defaults to 0 when omitted.
    ''' </summary>
    Public Overloads Sub visualizza(Optional ByVal id As Object = Nothing, Optional idsalaingresso As Integer = 0)


        VisualizzaFormAttesa(tipoAttesa.Caricamento)
        idsala = idsalaingresso
        panArchivio.Dock = DockStyle.Fill
        panPrenotazioni.Dock = DockStyle.Fill
        panRegistrazione.Dock = DockStyle.Fill

        Me.ScambiaPanel(frmIngressi.OpIngressi.ARCHIVIO)

        Me.dtDataIngresso.Value = Date.Today
        setDataOggi(Me.dtPeriodo_0, Me.dtPeriodo_1)
        Me.txtOraIngresso.Text = FormattaInOreMinuti(CStr(Now))
        Me.cmbStatoIngresso.SelectedIndex = 0
        CaricaComboTipoIngresso()
        Me.bSaldato = True
        CaricaFotoCliente("0", imgFoto)
        ' The room combo is filled before caricaDatiIngresso runs, so the entry's data is loaded
        ' after the combo is populated.
        InizializzaComboSala()

        If Not (IsNothing(id)) Then
            Me.bNew = False
            caricaDatiIngresso(CInt(id))
        Else
            Me.bNew = True
        End If

        AbilitaDisabilitaPulsantiCambiaOrario()

        ChiudiFormAttesa()

        Me.Show()
    End Sub

    Public Overloads Sub visualizzaPerIngressoManuale(ByVal id As String, Optional idsalaingresso As Integer = 0)


        VisualizzaFormAttesa(tipoAttesa.Caricamento)
        idsala = idsalaingresso
        panArchivio.Dock = DockStyle.Fill
        panPrenotazioni.Dock = DockStyle.Fill
        panRegistrazione.Dock = DockStyle.Fill

        Me.ScambiaPanel(frmIngressi.OpIngressi.REGISTRAZIONE)


        ' nuovo runs before the defaults below, so the status index, type combo and bSaldato set
        ' afterwards are what remain.
        nuovo()

        setDataOggi(Me.dtPeriodo_0, Me.dtPeriodo_1)

        Me.cmbStatoIngresso.SelectedIndex = 0
        CaricaComboTipoIngresso()
        Me.bSaldato = True
        strCodice = id

        Me.ObjCercaCliente1.lblNome.Tag = strCodice
        ' The Tag keeps the raw customer code and the Text shows the name; CInt throws if the code
        ' is not numeric.
        Me.ObjCercaCliente1.lblNome.Text = getNominativoCliente(CInt(strCodice))

        AbilitaDisabilitaPulsantiCambiaOrario()

        InizializzaComboSala()

        ChiudiFormAttesa()

        Me.Show()
    End Sub

    ''' <summary>
    ''' Index 0 is always "Tutti", followed by the CASSA, TESSERA and IMPRONTA labels, so indices 1
    ''' to 3 match that order.
    ''' </summary>
    Private Sub CaricaComboTipoIngresso()
        With Me.cmbTipoIngresso.Items
            .Clear()
            .Add("Tutti")
            .Add(getTipoIngresso(tipoIngresso.CASSA))
            .Add(getTipoIngresso(tipoIngresso.TESSERA))
            .Add(getTipoIngresso(tipoIngresso.IMPRONTA))
        End With
    End Sub


    Private Sub cmbCognome_Click(eventSender As System.Object, eventArgs As System.EventArgs)
        cercaClienteArchivio()
    End Sub
End Class
