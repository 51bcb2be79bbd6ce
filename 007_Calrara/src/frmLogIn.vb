Option Strict Off
Option Explicit On


''' <summary>
''' Login form for two kinds of access: client access by card number when the program is started
''' with a command-line argument, and user name and password access when it is started without one.
''' On load it runs a chain of startup checks (licence data source, startup parameters, database
''' connection). If any check fails it hands over to the licence or configuration form instead of
''' showing itself. login() reads nApertura to pick the table, fills the shared logged-in user
''' variables and privileges, and then opens frmMain. Enter in either text box or the login button
''' calls login(), and Escape or the close button ends the program.
''' </summary>
Friend Class frmLogIn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 0 when a command-line argument was given (card-number access) and to 1 otherwise;
    ''' login() reads it to choose between tblClienti and tblUtenti.
    ''' </summary>
    Private nApertura As Short
    ''' <summary>
    ''' Runs InstallaPatch before the form is shown; inizializzaForm calls it only after every
    ''' startup check has passed.
    ''' </summary>
    Public Sub visualizza()
        InstallaPatch()
        MyBase.Show()
    End Sub
    Private Sub frmLogIn_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' End terminates the whole application, not only this form.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then
            End
        End If

        ' KeyAscii is never changed, so the character is written back as it was; the key counts as
        ' handled only when its code is 0.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub inizializzaXTipoAccesso(ByVal bCliente As Boolean)

        ' In card mode the text box is hidden but still holds the card number taken from the
        ' command line, and login() reads it from there.
        txtUtente.Visible = Not bCliente
        lblUtente.Text = IIf(bCliente, "N° Tessera: ", "Nome Utente: ")

    End Sub
    Private Sub inizializzaForm()
        Dim strDataSource As String
        '----------indica se il programma è stato aperto dal browser oppure direttamente----------------
        '----------nTipoApertura = 0 da browser------------
        '----------nTipoApertura = 1 direttamente----------

        lblCopyright.Text = "SOLMEMEX S.n.c. © Copyright 2008-" & Now.Year & " - Tutti i diritti riservati"

        ' Any non-empty command line switches to card mode, and the whole argument string becomes
        ' the card number.
        If Command() <> "" Then
            nApertura = 0
            inizializzaXTipoAccesso(True)
            txtUtente.Text = Command()
        Else
            nApertura = 1
            inizializzaXTipoAccesso(False)
        End If

        '--- recupero il path del db ---
        strDataSource = ImpostaAvvioIniziale("INFO")
        ' A returned "-1" opens the licence request dialog, then the program terminates without
        ' reaching the login.
        If strDataSource = "-1" Then
            Me.Hide()
            frmRichiestaLicenza.ShowDialog()
            Me.Close()
            End
        End If
        '-------------------------------

        If Not inizializzaParametriXAvvio() Then
            ' If the startup parameters fail, the configuration form takes over and this form
            ' closes.
            frmConfigurazione.visualizza()
            Me.Close()
            Exit Sub
        End If


        getImpostazioni()

        '--- imposto le informazioni del db ---
        If nApertura = 1 Then txtUtente.Text = strDataSource
        VisualizzaFormAttesa(tipoAttesa.VerificaConnessione, "")

        If bConnessioneOK() = False Then
            ChiudiFormAttesa()
            ' The connection string is emptied before the configuration form is opened.
            strConn = ""
            frmConfigurazione.visualizza()
            Me.Close()
            Exit Sub
        End If

        txtUtente.BackColor = System.Drawing.Color.LightBlue
        txtPassword.BackColor = System.Drawing.Color.LightBlue

        lblAccessoDemo.Visible = isDemo()

        ChiudiFormAttesa()
        ' The form becomes visible only at this point, after all checks have succeeded.
        visualizza()
    End Sub

    Private Sub frmLogIn_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        InizializzaSeparatoreOrario()
        inizializzaForm()
    End Sub

    Private Sub login()
        Dim oDataset As DataSet
        Dim strSQL As String
        Dim rec As DataRow
        Dim dgrModalitaOp As DataGridView = Nothing

        If nApertura = 1 Then
            If txtUtente.Text <> "" Then
                strSQL = "Select * from tblUtenti where x1 = '" & getStringaXSql(txtUtente.Text) & "'"
                oDataset = New DataSet()
                ' Only the first returned row is used, so duplicate user names log in as whichever
                ' row comes first.
                If bNotDatasetEof(oDataset, strSQL, strConn, dgrModalitaOp) = True Then
                    rec = oDataset.Tables(0).Rows(0)
                    ' Both conditions are needed: a matching password with a false x3 still shows
                    ' "Password errata", the same message as a wrong password.
                    If rec("x2") = txtPassword.Text And rec("x3") Then
                        strIDUtenteLoggato = rec("id")
                        strNomeUtenteLoggato = UCase(txtUtente.Text)
                        strNomeUtenteVisualizzato = UCase(rec("x6")) 'vale->nome e cognome utente o username--le cose si complicano se trovo la login per nome e cognome...per ora no problem
                        ' x4 alone decides between administrator and employee privileges.
                        bIsAmministratoreLoggato = CBool(rec("x4"))

                        If bIsAmministratoreLoggato Then
                            nPrivilegi = Privilegi.AMMINISTRATORE
                        Else
                            nPrivilegi = Privilegi.DIPENDENTE
                        End If

                        ' The main form is opened before this one closes.
                        frmMain.Show()
                        Me.Close()
                    Else
                        txtPassword.Text = ""
                        lblErroreLogin.Text = "Password errata"
                        lblErroreLogin.Visible = True
                    End If
                    rec = Nothing
                    oDataset.Clear()
                Else
                    txtPassword.Text = ""
                    lblErroreLogin.Text = "Utente non riconosciuto"
                    lblErroreLogin.Visible = True
                End If
            Else
                lblErroreLogin.Text = "Inserire un nome utente valido"
                lblErroreLogin.Visible = True
            End If
        Else
            ' Card mode has no password check, and txtPassword is ignored on this path.
            strSQL = "Select * from tblClienti where nTessera='" & getStringaXSql(txtUtente.Text) & "'"
            oDataset = New DataSet()
            If bNotDatasetEof(oDataset, strSQL, strConn, dgrModalitaOp) = True Then
                rec = oDataset.Tables(0).Rows(0)
                strIDUtenteLoggato = rec("cod_cli")
                ' The displayed name is nome and cognome joined by a single space.
                strNomeUtenteLoggato = rec("nome") & Space(1) & rec("cognome")
                bIsAmministratoreLoggato = False
                nPrivilegi = Privilegi.CLIENTE
                rec = Nothing
                oDataset.Clear()

                frmMain.Show()
                Me.Close()
            Else
                lblErroreLogin.Text = "Utente non registrato"
                lblErroreLogin.Visible = True
            End If
        End If
    End Sub

    Private Sub txtPassword_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Enter in the password box submits the login, just like the button.
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            login()
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtUtente_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtUtente.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Enter in the user box submits the login immediately, even when the password box is still
        ' empty.
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            login()
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub lblCopyright_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCopyright.LinkClicked
        Process.Start("https://www.oblenex.net")
    End Sub

    Private Sub cmdChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChiudi.Click
        End
    End Sub

    Private Sub frmLogin_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' On every paint the whole form area is filled with a diagonal gradient from light gray to
        ' gray.
        Dim rec As New Rectangle(0, 0, Me.Width, Me.Height)
        e.Graphics.FillRectangle(New System.Drawing.Drawing2D.LinearGradientBrush _
        (rec, Color.LightGray, Color.Gray, Drawing2D.LinearGradientMode.ForwardDiagonal), rec)
    End Sub
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        login()
    End Sub
End Class
