<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCrediti
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.cmbNome = New GEST_MOV.objCercaCliente()
        Me.dgvConti = New System.Windows.Forms.DataGridView()
        Me.lblImporto = New System.Windows.Forms.Label()
        Me.txtImporto = New System.Windows.Forms.TextBox()
        Me.btnConferma = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        CType(Me.dgvConti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.cmbNome.Location = New System.Drawing.Point(12, 12)
        Me.cmbNome.Name = "cmbNome"
        Me.dgvConti.Location = New System.Drawing.Point(12, 52)
        Me.dgvConti.Name = "dgvConti"
        Me.dgvConti.Size = New System.Drawing.Size(560, 200)
        Me.lblImporto.AutoSize = True
        Me.lblImporto.Location = New System.Drawing.Point(12, 268)
        Me.lblImporto.Name = "lblImporto"
        Me.lblImporto.Text = "Importo da spostare sul conto selezionato:"
        Me.txtImporto.Location = New System.Drawing.Point(240, 265)
        Me.txtImporto.Name = "txtImporto"
        Me.txtImporto.Size = New System.Drawing.Size(100, 20)
        Me.txtImporto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.btnConferma.Location = New System.Drawing.Point(372, 262)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(96, 26)
        Me.btnConferma.Text = "Conferma"
        Me.btnAnnulla.Location = New System.Drawing.Point(476, 262)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(96, 26)
        Me.btnAnnulla.Text = "Annulla"
        Me.ClientSize = New System.Drawing.Size(584, 300)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmbNome, Me.dgvConti, Me.lblImporto, Me.txtImporto, Me.btnConferma, Me.btnAnnulla})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmCrediti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CREDITI DEL CLIENTE"
        CType(Me.dgvConti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents cmbNome As GEST_MOV.objCercaCliente
    Friend WithEvents dgvConti As System.Windows.Forms.DataGridView
    Friend WithEvents lblImporto As System.Windows.Forms.Label
    Friend WithEvents txtImporto As System.Windows.Forms.TextBox
    Friend WithEvents btnConferma As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
