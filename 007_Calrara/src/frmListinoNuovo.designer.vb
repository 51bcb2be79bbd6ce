<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListinoNuovo
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Dim tipoApertura As tipoApertureForm
    Dim bOperazione As Boolean
    Dim strMsgDel As String
    Dim bInModifica As Boolean
    Dim strTbl As String
    Dim idApertura As Int32 'in caso di apertura su listino in premodifica
#End Region
End Class
