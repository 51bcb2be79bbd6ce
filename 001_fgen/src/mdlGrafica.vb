' Applies one shared look to a form and all its child controls. impostaSfondo sets the form's
' icon, caption suffix and back colour, then walks the control tree recursively. Buttons and
' toolstrip items get a colour chosen from their name and an icon chosen by matching their Tag or
' Text against Italian keywords. Icons are loaded from embedded resources whose names are built
' from the module's file-name fields. All the colour and file-name fields are public module state,
' so changing them before impostaSfondo runs changes the result.
Imports System.Reflection
Imports System.IO
Imports System.Drawing.Drawing2D

Public Module mdlGrafica
    ''' <summary>
    ''' sfondoForm1 is the plain form back colour. Together with sfondoForm2 and
    ''' direzioneSfondoForm, it also sets the start, end and direction of the gradient drawn by
    ''' PaintForm.
    ''' </summary>
    Public sfondoForm1 As Color = Color.LightBlue
    Public sfondoForm2 As Color = Color.LightBlue
    Public direzioneSfondoForm As Drawing2D.LinearGradientMode = LinearGradientMode.Vertical
    Public colEndCMDScelte As Color = Color.AliceBlue
    Public colEndCMDRicerche As Color = Color.Yellow
    Public colEndCMDCheck0 As Color = Color.Transparent
    Public colEndCMDCheck1 As Color = Color.Red
    Public colFrame As Color = Color.White

    ''' <summary>
    ''' Each image field holds only a file name, which getIcona prefixes with "fgen.". It must equal
    ''' the embedded resource name exactly, because manifest resource lookup is case-sensitive.
    ''' </summary>
    Public imgNuovo As String = "nuovo.png"
    Public imgModifica As String = "modifica.png"
    Public imgSalva As String = "salva.png"
    Public imgElimina As String = "elimina.png"
    Public imgAnnulla As String = "annulla.png"
    Public imgChiudi As String = "chiudi.png"
    Public imgStampa As String = "stampa.png"
    Public imgAggiorna As String = "aggiorna.png"
    Public imgRicerca As String = "ricerca.png"
    Public imgConferma As String = "mano.gif"
    Public imgIndietro As String = "precedente.png"
    Public imgAvanti As String = "successivo.png"
    Public imgNoImg As String = "no_img.jpg"
    Public imgFoto As String = "foto.png"
    Public imgSfoglia As String = "sfoglia.png"
    Public imgImmagine As String = "immagine.png"
    ''' <summary>
    ''' imgUtilizza and imgSelezione name the same resource, so the "utilizza" keyword and
    ''' getIconaSelezione return the same picture.
    ''' </summary>
    Public imgUtilizza As String = "selezione.gif"
    Public imgSelezione As String = "selezione.gif"
    Public imgDatabase As String = "database.png"
    Public imgCassa As String = "cassa.gif"
    Public imgBackup As String = "backup.png"
    Public imgApplicazioni As String = "applicazioni.png"
    'qualifiche
    Public imgIntestazione_stampe As String = "intestazione_stampe.png"
    Public imgPassaggio As String = "passaggio.jpg"
    Public imgPassword As String = "password.png"
    Public imgUtenti As String = "system_users.png"
    Public imgExcel As String = "esporta_excel.gif"

    Private Function escludiCambioCaption(ByRef nomeForm As String) As Boolean
        ' The name is upper-cased first, so the comparison ignores case. A True result keeps these
        ' four forms' captions unchanged.
        Select Case UCase(nomeForm)
            Case "FRMMAIN", "FRMCONFIGURAZIONE", "FRMQUALIFICHE", "FRMFILTRIINGRESSO" : Return True
            Case Else
                Return False
        End Select
    End Function

    Public Sub impostaSfondo(ByRef frm As Form, Optional ByVal strTabSelezionato As String = "")
        frm.Icon = Icon.ExtractAssociatedIcon(Application.ExecutablePath)

        ' A blank or whitespace-only tab name counts as no tab, so the caption is left alone.
        Dim apri As Boolean = Not Trim(strTabSelezionato) = ""

        ' The suffix is appended to the current caption, so "Clienti" with tab "Anagrafica"
        ' becomes "Clienti - Anagrafica". Calling this twice on one form appends the suffix twice.
        If apri And Not escludiCambioCaption(frm.Name) Then frm.Text &= " - " & strTabSelezionato
        frm.BackColor = sfondoForm1

        ' This styles every descendant of the form, however deeply it is nested.
        ImpostaProprietaFigli(frm)

    End Sub

    Private Sub PaintForm(ByVal sender As Object, ByVal e As PaintEventArgs)
        ' LinearGradientBrush throws on a zero-size rectangle, so an empty clip region returns
        ' early. The gradient spans only the clip rectangle, so a partial repaint runs the full
        ' colour range within the invalidated area alone.
        If e.ClipRectangle.IsEmpty Then Exit Sub

        Dim gBrush As New LinearGradientBrush(e.ClipRectangle, sfondoForm1, sfondoForm2, direzioneSfondoForm)
        e.Graphics.FillRectangle(gBrush, e.ClipRectangle)
    End Sub

    Private Sub ImpostaProprietaFigli(ByRef ctrlPadre As Control)
        ' Children are styled before their parent (post-order), so every control in the tree is
        ' reached once.
        If ctrlPadre.HasChildren Then
            For Each ctrl As Control In ctrlPadre.Controls
                ImpostaProprietaFigli(ctrl)
            Next
        End If

        ' Select Case True takes the first TypeOf test that matches. Controls of any other type
        ' pass through unchanged.
        Select Case True

            Case TypeOf ctrlPadre Is Panel, TypeOf ctrlPadre Is GroupBox
                ctrlPadre.BackColor = colFrame
            Case TypeOf ctrlPadre Is Button
                With CType(ctrlPadre, Button)
                    .FlatStyle = FlatStyle.Flat

                    .FlatAppearance.MouseOverBackColor = Color.LightGray
                    .FlatAppearance.MouseDownBackColor = Color.Gray

                    ' The colour is chosen from the control's Name, not its Text.
                    .BackColor = getButtonBackColor(ctrlPadre.Name)

                    ' Close buttons have their text replaced with "X" and their background image
                    ' cleared. Unless Tag holds a keyword, the icon lookup below then receives
                    ' "x", finds no match and changes nothing.
                    If isButtonChiudi(ctrlPadre.Name) Then
                        .ForeColor = Color.White
                        .FlatAppearance.BorderColor = Color.Gray
                        .Text = "X"
                        .Font = New Font(FontFamily.GenericSansSerif, 10, FontStyle.Bold)
                        .BackgroundImage = Nothing
                    End If

                    ' Tag takes priority over Text as the keyword source. A non-string Tag is
                    ' converted to a string here.
                    CambiaIcone(CType(ctrlPadre, Button), CType(IIf(.Tag Is Nothing, .Text, .Tag), String))
                End With
            Case TypeOf ctrlPadre Is ListView
                With CType(ctrlPadre, ListView)
                    .ShowItemToolTips = True
                End With

            Case TypeOf ctrlPadre Is ToolStrip
                ' Only top-level toolstrip items and the dropdown items of ToolStripSplitButton
                ' are given icons. Items under other dropdown kinds, and deeper sub-items, are not
                ' visited.
                For Each oME As ToolStripItem In CType(ctrlPadre, ToolStrip).Items
                    CambiaIcone(oME, CType(IIf(oME.Tag Is Nothing, oME.Text, oME.Tag), String))
                    If TypeOf oME Is ToolStripSplitButton Then
                        For Each oMI As ToolStripItem In CType(oME, ToolStripSplitButton).DropDownItems
                            CambiaIcone(oMI, CType(IIf(oMI.Tag Is Nothing, oMI.Text, oMI.Tag), String))
                        Next
                    End If
                Next

        End Select
    End Sub

    Sub CambiaIcone(ByRef obj As Object, ByVal testo As String)
        ' obj is typed Object, so Image and BackgroundImage are resolved late-bound at run time.
        ' This works for both Button and ToolStripItem.
        Dim imm As Bitmap = CType(getImmagineIcona(testo), Bitmap)
        ' An icon replaces only a picture that is already there: Image first, otherwise
        ' BackgroundImage. A control with neither picture, or a keyword with no icon, keeps what
        ' it has.
        If obj.Image IsNot Nothing Then
            If imm IsNot Nothing Then
                obj.Image = imm
            End If
        ElseIf obj.BackgroundImage IsNot Nothing Then
            If imm IsNot Nothing Then
                obj.BackgroundImage = imm
            End If
        End If

    End Sub

    Public Function getImmagineIcona(ByVal testo As String) As Image
        ' testo must not be Nothing, since ToLower is called on it. Lower-casing makes "Salva" and
        ' "SALVA" match the same case.
        Dim txt As String = testo.ToLower
        Dim tx As String = txt
        ' An exact keyword match is tried first. Synonyms share an icon, so "cancella" loads the
        ' same image as "elimina".
        Select Case txt
            'englobate dentro la funzione partire dall'immagine particolare a quella generale
            Case "nuovo" : Return getIcona(imgNuovo)
            Case "modifica" : Return getIcona(imgModifica)
            Case "salva" : Return getIcona(imgSalva)
            Case "elimina", "cancella" : Return getIcona(imgElimina)
            Case "annulla" : Return getIcona(imgAnnulla)
            Case "chiudi", "esci" : Return getIcona(imgChiudi)
            Case "stampa", "ricevuta" : Return getIcona(imgStampa)
            Case "aggiorna", "ricarica" : Return getIcona(imgAggiorna)
            Case "ricerca" : Return getIcona(imgRicerca)
            Case "conferma" : Return getIcona(imgConferma)
            Case "indietro", "torna" : Return getIcona(imgIndietro)
            Case "avanti", "fine" : Return getIcona(imgAvanti)
            Case "foto" : Return getIcona(imgFoto)
            Case "sfoglia" : Return getIcona(imgSfoglia)
            Case "immagine" : Return getIcona(imgImmagine)
            Case "utilizza" : Return getIcona(imgUtilizza)
            Case "esporta" : Return getIcona(imgExcel)
            Case Else
                ' Any other text is searched for each keyword as a substring, in this fixed order.
                ' The method then recurses with the bare keyword. For example, "nuovo cliente"
                ' contains "nuovo" and gets imgNuovo. "salva e chiudi" gets the save icon, because
                ' "salva" is tested before "chiudi".
                If tx.Contains("nuovo") Then
                    Return getImmagineIcona("nuovo")
                ElseIf tx.Contains("modifica") Then
                    Return getImmagineIcona("modifica")
                ElseIf tx.Contains("salva") Then
                    Return getImmagineIcona("salva")
                ElseIf tx.Contains("elimina") Then
                    Return getImmagineIcona("elimina")
                ElseIf tx.Contains("cancella") Then
                    Return getImmagineIcona("cancella")
                ElseIf tx.Contains("annulla") Then
                    Return getImmagineIcona("annulla")
                ElseIf tx.Contains("chiudi") Then
                    Return getImmagineIcona("chiudi")
                ElseIf tx.Contains("esci") Then
                    Return getImmagineIcona("esci")
                ElseIf tx.Contains("stampa") Then
                    Return getImmagineIcona("stampa")
                ElseIf tx.Contains("ricevuta") Then
                    Return getImmagineIcona("ricevuta")
                ElseIf tx.Contains("aggiorna") Then
                    Return getImmagineIcona("aggiorna")
                ElseIf tx.Contains("ricarica") Then
                    Return getImmagineIcona("ricarica")
                ElseIf tx.Contains("ricerca") Then
                    Return getImmagineIcona("ricerca")
                ElseIf tx.Contains("conferma") Then
                    Return getImmagineIcona("conferma")
                ElseIf tx.Contains("indietro") Then
                    Return getImmagineIcona("indietro")
                ElseIf tx.Contains("torna") Then
                    Return getImmagineIcona("torna")
                ElseIf tx.Contains("avanti") Then
                    Return getImmagineIcona("avanti")
                ElseIf tx.Contains("fine") Then
                    Return getImmagineIcona("fine")
                ElseIf tx.Contains("foto") Then
                    Return getImmagineIcona("foto")
                ElseIf tx.Contains("sfoglia") Then
                    Return getImmagineIcona("sfoglia")
                ElseIf tx.Contains("immagine") Then
                    Return getImmagineIcona("immagine")
                ElseIf tx.Contains("utilizza") Then
                    Return getImmagineIcona("utilizza")
                ElseIf tx.Contains("esporta") Then
                    Return getImmagineIcona("esporta")
                Else
                    ' Text with no keyword yields Nothing, which CambiaIcone treats as "leave the
                    ' current picture".
                    Return Nothing
                End If
        End Select
    End Function

    'Qualifiche
    Public Function getIconaNoImmagine() As Image
        ' These getters each load one fixed image, for screens whose icon is not picked by
        ' keyword.
        Return getIcona(imgNoImg)
    End Function

    Public Function getIconaSelezione() As Image
        Return getIcona(imgSelezione)
    End Function

    Public Function getIconaDatabase() As Image
        Return getIcona(imgDatabase)
    End Function

    Public Function getIconaUtenti() As Image
        Return getIcona(imgUtenti)
    End Function

    Public Function getIconaPassword() As Image
        Return getIcona(imgPassword)
    End Function

    Public Function getIconaBackup() As Image
        Return getIcona(imgBackup)
    End Function

    Public Function getIconaIntestazioneStampe() As Image
        Return getIcona(imgIntestazione_stampe)
    End Function

    Public Function getIconaApplicazioni() As Image
        Return getIcona(imgApplicazioni)
    End Function

    'Acquisto - vendita selezionale
    Public Function getIconaCassa() As Image
        Return getIcona(imgCassa)
    End Function

    'Acquisto - vendita selezionale
    Public Function getIconaPassaggio() As Image
        Return getIcona(imgPassaggio)
    End Function

    Public Function getIcona(ByVal nome As String) As Image
        Dim istream As Stream

        Dim ass As Assembly = Assembly.GetExecutingAssembly
        ' The resource name is "fgen." plus the file name. An unknown name gives Nothing here, and
        ' Image.FromStream then throws. The stream stays open because GDI+ reads from it for the
        ' image's whole life.
        istream = ass.GetManifestResourceStream("fgen." & nome)

        Return Image.FromStream(istream)
    End Function

    Private Function getStringaRisorse() As String
        Dim ass As Assembly = Assembly.GetExecutingAssembly
        ' Collects every embedded resource name, one per line. This lists exactly the names
        ' getIcona can load once the "fgen." prefix is removed.
        Dim listaRisorse As String() = ass.GetManifestResourceNames
        Dim r As String = ""
        Dim stringa As String = ""
        For Each r In listaRisorse
            stringa &= r & vbCrLf
        Next
        Return stringa
    End Function

    Public Function getButtonBackColor(ByVal testo As String) As Color
        ' The checks are case-sensitive substring tests on the control name, and the first one
        ' that matches wins. For example, "btnRicercaCliente" gets colEndCMDRicerche and
        ' "cmdCheckAll" gets colEndCMDScelte.
        If testo.Contains("cmdRicerca") Or testo.Contains("btnRicerca") Then Return colEndCMDRicerche
        If testo.Contains("cmdScelta") Then Return colEndCMDScelte
        If testo.Contains("cmdCheck") Then Return colEndCMDScelte
        ' Close buttons get LightCoral. Every other name falls through to AliceBlue.
        If isButtonChiudi(testo) Then Return Color.LightCoral
        Return Color.AliceBlue
    End Function

    Public Function isButtonChiudi(ByVal testo As String) As Boolean
        ' This matches by case-sensitive substring, so "cmdChiudiForm" counts as a close button
        ' but "cmdchiudi" does not.
        If testo.Contains("lblChiudi") Or testo.Contains("cmdChiudi") Or testo.Contains("btnChiudi") Then Return True
        Return False
    End Function

End Module
