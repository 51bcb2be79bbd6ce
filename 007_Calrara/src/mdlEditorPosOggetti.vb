Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

''' <summary>
''' Saves and restores the layout of a form's control tree through the table tblPosizioniOggetti in
''' the Jet database file db.mdb. Saving walks a starting control and its descendants depth first.
''' For each control it serializes the type, the writable public property values and those of the
''' matching oggettiMovimento entry with BinaryFormatter, then inserts one row with the parent name
''' and depth level. Loading reads the rows ordered by level and parent, rebuilds each supported
''' control type, reapplies its properties and attaches it to its parent. Both paths share the
''' module-level connection, command and form, so apriConnessione must run before the command is
''' used and chiudiConnessione after.
''' </summary>
Module mdlEditorPosOggetti
    ''' <summary>
    ''' Shared by apriConnessione, salvaInDB and chiudiConnessione; each call to apriConnessione
    ''' replaces these fields, so only one connection is in use at a time.
    ''' </summary>
    Private myconnection As ADODB.OleDb.OleDbConnection
    Private mycommand As ADODB.OleDb.OleDbCommand
    Private cForm As Windows.Forms.Form

    ''' <summary>
    ''' Opens the connection and builds the command that later steps reuse, running the given query
    ''' at once. For SalvaPosizioneOggetti this DELETE clears the table before any row is inserted,
    ''' while CaricaPosizioneOggetti later runs the same SELECT text again through ExecuteReader.
    ''' </summary>
    Private Sub apriConnessione(ByVal strQuery As String)
        myconnection = New ADODB.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=db.mdb")
        myconnection.Open()

        mycommand = New ADODB.OleDb.OleDbCommand(strQuery, myconnection)
        mycommand.ExecuteNonQuery()
    End Sub

    Private Sub chiudiConnessione()
        mycommand = Nothing
        myconnection.Close()
        myconnection = Nothing
    End Sub

    ''' <summary>
    ''' Maps a type name, compared case-insensitively, to a new default instance. Example: "textbox"
    ''' and "TextBox" both give a new TextBox. The name is the Type.Name read from the database, so
    ''' any type not listed yields Nothing and its row is skipped on load.
    ''' </summary>
    Function getNuovoOggetto(ByVal tipo As String) As Object
        Select Case LCase(tipo)
            Case LCase("Panel") : Return New Windows.Forms.Panel
            Case LCase("TextBox") : Return New Windows.Forms.TextBox
            Case LCase("Button") : Return New Windows.Forms.Button
            Case LCase("Groupbox") : Return New Windows.Forms.GroupBox
            Case LCase("Label") : Return New Windows.Forms.Label
            Case LCase("RichTextBox") : Return New Windows.Forms.RichTextBox
            Case LCase("DataGridViewTextBoxCell") : Return New DataGridViewTextBoxCell
            Case LCase("DataGridViewImageCell") : Return New DataGridViewImageCell
            Case LCase("DataGridView") : Return New DataGridView
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Rebuilds the saved controls on frm. Rows come ordered by livello, so a parent is normally
    ''' created before its children. my_ctrl_padre carries the last parent used from one row to the
    ''' next, so consecutive children of the same parent skip the name search.
    ''' </summary>
    Public Sub CaricaPosizioneOggetti(ByRef frm As Windows.Forms.Form, ByVal bProgettazione As Boolean)
        cForm = frm
        apriConnessione("Select * from tblPosizioniOggetti order by livello,ctrl_padre")

        Dim my_ht_prop As New Hashtable
        Dim my_ht_prop_cust As New Hashtable
        Dim columns As New Hashtable
        Dim myBinary As New BinaryFormatter()

        Dim myByte() As Byte

        Dim myReader As ADODB.OleDb.OleDbDataReader = mycommand.ExecuteReader

        Dim tipo_obj As Type
        Dim my_ctrl As Windows.Forms.Control = Nothing
        Dim my_ctrl_padre As Windows.Forms.Control = Nothing
        Dim ctrl_padre_temp As Windows.Forms.Control = Nothing
        Dim prop_info As PropertyInfo
        Dim ctrl_primo As Windows.Forms.Control = Nothing

        ' Empties oggettiMovimento before loading; iOgg starts at 0 and goes to CreaNuovoOggetto
        ' with each movable control.
        ReDim Preserve oggettiMovimento(-1)
        Dim iOgg As Integer = 0

        Do While myReader.Read
            ' recupera il tipo dell'oggetto e lo trasforma nella classe dell'oggetto
            myByte = CType(myReader("tipo_oggetto"), Byte())
            ' The columns hold BinaryFormatter payloads written by SerializzaInformazione:
            ' tipo_oggetto a Type, proprieta and proprieta_custom a Hashtable of property name to
            ' value.
            tipo_obj = CType(myBinary.Deserialize(New MemoryStream(myByte)), Type)

            myByte = CType(myReader("proprieta"), Byte())
            my_ht_prop = New Hashtable
            my_ht_prop = CType(myBinary.Deserialize(New MemoryStream(myByte)), Hashtable)

            my_ctrl = getNuovoOggetto(tipo_obj.Name)

            If my_ctrl IsNot Nothing Then
                ' The first control created becomes the root recorded in funzMove at the end.
                If ctrl_primo Is Nothing Then
                    ctrl_primo = my_ctrl
                End If

                ' inizializza le proprietà dell'oggetto 
                For Each temp As String In my_ht_prop.Keys
                    ' A property that is missing, read-only or rejects the stored value is skipped
                    ' silently, so one bad entry does not stop the rest; Name is restored here
                    ' when stored, and the lookups below use it.
                    Try
                        prop_info = tipo_obj.GetProperty(temp)
                        prop_info.SetValue(my_ctrl, my_ht_prop.Item(temp), Nothing)
                    Catch ex As Exception
                    End Try
                Next

                myByte = CType(myReader("proprieta_custom"), Byte())
                my_ht_prop_cust = New Hashtable
                my_ht_prop_cust = CType(myBinary.Deserialize(New MemoryStream(myByte)), Hashtable)

                ' If a control with this name already exists on the form, the new instance is not
                ' attached; only the parent fallback is updated.
                Dim myObj As Object = TrovaOggettoInForm(cForm, my_ctrl.Name)
                If myObj Is Nothing Then
                    ' The literal "form" is what salvaInDB stores for controls whose parent was
                    ' the form itself.
                    If (myReader("ctrl_padre").ToString = "form") Then
                        my_ctrl.Parent = cForm
                        cForm.Controls.Add(my_ctrl)
                        my_ctrl_padre = my_ctrl
                    Else
                        ' The form is searched for the named parent only when it differs from the
                        ' previous row's parent; if the search finds nothing, the previous parent
                        ' is kept and the control is attached to it.
                        If myReader("ctrl_padre").ToString <> my_ctrl_padre.Name Then
                            myObj = TrovaOggettoInForm(cForm, myReader("ctrl_padre").ToString)
                            ctrl_padre_temp = CType(myObj, Windows.Forms.Control)
                            If Not ctrl_padre_temp Is Nothing Then
                                my_ctrl_padre = ctrl_padre_temp
                            End If
                        End If
                        If my_ctrl_padre IsNot Nothing Then
                            my_ctrl.Parent = my_ctrl_padre
                            my_ctrl_padre.Controls.Add(my_ctrl)
                            ' Only controls accepted by isObjSpostabile get a CreaNuovoOggetto
                            ' call, which also receives bProgettazione and this row's custom
                            ' properties.
                            If isObjSpostabile(my_ctrl) Then
                                CreaNuovoOggetto(my_ctrl, cForm, bProgettazione, iOgg, my_ht_prop_cust)
                            End If
                        End If
                    End If
                Else
                    If my_ctrl_padre Is Nothing Then
                        my_ctrl_padre = ctrl_primo
                    End If
                End If
            End If
        Loop

        chiudiConnessione()
        ' If no control was created, nomePadreOggetti and strPadreOggetti keep their previous
        ' values.
        funzMove.cForm = cForm
        If ctrl_primo IsNot Nothing Then
            funzMove.nomePadreOggetti = ctrl_primo.Name
            funzMove.strPadreOggetti = ctrl_primo
        End If
    End Sub

    ''' <summary>
    ''' Searches the whole subtree of ctrl_padre and returns the first control with that name, or
    ''' Nothing for an empty name or no match.
    ''' </summary>
    Function TrovaOggettoInForm(ByRef ctrl_padre As Windows.Forms.Control, ByVal strNome As String) As Object
        If strNome = "" Then Return Nothing

        For Each my_ctrl As Windows.Forms.Control In ctrl_padre.Controls.Find(strNome, True)
            Return my_ctrl
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Fills ht with each public instance property whose type is serializable and that has a
    ''' setter, keyed by property name, so the table can pass through BinaryFormatter. In the other
    ''' branch, a getter that throws or a duplicate key is skipped by the empty Catch. obj is
    ''' late-bound, so BackgroundImage and Controllo are read without a cast.
    ''' </summary>
    Public Sub getProprietaOggetto(ByRef ht As Hashtable, ByRef obj As Object)

        Dim tmp_type As Type = obj.GetType
        Dim prop_temp As Type

        Dim prop_infos As PropertyInfo() = tmp_type.GetProperties(BindingFlags.Instance Or BindingFlags.Public)
        For Each prop_info As PropertyInfo In prop_infos
            prop_temp = prop_info.PropertyType
            If prop_temp.IsSerializable And prop_info.CanWrite Then
                ' A background image is stored as a thumbnail scaled to the control's current
                ' size, taken from the wrapped Controllo for an objMove. Example: a 1024x768 image
                ' on a 200x100 panel is stored as 200x100.
                If prop_info.Name = "BackgroundImage" AndAlso obj.BackgroundImage IsNot Nothing Then
                    Static iMax As Integer = 0
                    Dim myImg As Image = obj.BackgroundImage
                    Dim sizeImg As Size

                    If TypeOf (obj) Is objMove Then
                        sizeImg = obj.Controllo.Size
                    Else
                        sizeImg = obj.Size
                    End If

                    Dim cancel As Image.GetThumbnailImageAbort = Nothing
                    myImg = myImg.GetThumbnailImage(sizeImg.Width, sizeImg.Height, cancel, Nothing)

                    ht.Add(prop_info.Name, myImg)
                Else
                    Try
                        ht.Add(prop_info.Name, prop_info.GetValue(obj, Nothing))
                    Catch ex As Exception

                    End Try
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Collects the properties of each oggettiMovimento entry whose Controllo is obj. Empty slots
    ''' are skipped, and with no match ht stays empty.
    ''' </summary>
    Private Sub getProprietaOggettoCustom(ByRef ht As Hashtable, ByRef obj As Object)
        For x As Integer = 0 To UBound(oggettiMovimento)
            If Not oggettiMovimento(x) Is Nothing Then
                If oggettiMovimento(x).Controllo Is obj Then
                    getProprietaOggetto(ht, oggettiMovimento(x))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds obj as a binary parameter named "@" &amp; nomeParam. OleDb binds parameters by their
    ''' order of addition, so the calls in salvaInDB must follow the order of the placeholders in
    ''' the INSERT.
    ''' </summary>
    Private Sub SerializzaInformazione(ByRef obj As Object, ByVal nomeParam As String)
        Dim myBinary As New BinaryFormatter()
        Dim myStream As New MemoryStream()
        myBinary.Serialize(myStream, obj)
        ' Rewinds so that Read copies the serialized bytes from the start.
        myStream.Seek(0, SeekOrigin.Begin)

        Dim myByte(CInt(myStream.Length)) As Byte
        myStream.Read(myByte, 0, CInt(myStream.Length))
        mycommand.Parameters.Add("@" & nomeParam, ADODB.OleDb.OleDbType.Binary, CInt(myStream.Length)).Value = myByte
        myStream.Close()
    End Sub

    ''' <summary>
    ''' Inserts one row per control: type, properties, custom properties, an empty string, the
    ''' parent name and the depth. The INSERT names no columns, so their order comes from the table.
    ''' A failure is shown in a message box, and the walk goes on with the next control.
    ''' </summary>
    Private Sub salvaInDB(ByRef ht As Hashtable, ByRef ht_cust As Hashtable, ByVal tipoObj As Type, ByVal strCtrlPadre As String, ByVal strNomeCtrl As String, ByVal livello As Integer)
        Try
            ' The bare names are filled in order by the five parameters added below; livello is
            ' concatenated as a number.
            Dim strSQL As String = "INSERT INTO tblPosizioniOggetti VALUES(" & _
                            "tipo_obj," & _
                            "prop_obj," & _
                            "prop_cust," & _
                            "''," & _
                            "par_ctrl_padre," & _
                            "par_nome_ctrl," & _
                            livello & ")"

            mycommand.CommandText = strSQL
            mycommand.Parameters.Clear()
            SerializzaInformazione(tipoObj, "tipo_obj")
            SerializzaInformazione(ht, "prop_obj")
            SerializzaInformazione(ht_cust, "prop_cust")
            ' A control whose parent is the form is stored under the literal "form", which
            ' CaricaPosizioneOggetti tests for.
            mycommand.Parameters.AddWithValue("@par_ctrl_padre", IIf(strCtrlPadre = cForm.Name, "form", strCtrlPadre))
            mycommand.Parameters.AddWithValue("@par_nome_ctrl", strNomeCtrl)

            ' eseguire la query
            mycommand.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Excludes the three controls of objProprietaCorrente from saving; getProprietaFigli still
    ''' visits their children.
    ''' </summary>
    Private Function isOggettoSalvabile(ByVal ctrl As Windows.Forms.Control) As Boolean
        With objProprietaCorrente
            If .btnProprieta Is ctrl Then Return False
            If .dgvProprieta Is ctrl Then Return False
            If .panProprieta Is ctrl Then Return False
        End With
        Return True
    End Function

    ''' <summary>
    ''' Saves ctrlPadre, then recurses into each child with livello + 1, so every parent row is
    ''' written before its children's rows. ht and ht_cust are recreated on each call and passed
    ''' ByRef, so afterwards they hold the last visited control's values. When strPadre is given,
    ''' ctrlPadre is first replaced by its direct child of that name; recursive calls omit it.
    ''' </summary>
    Private Sub getProprietaFigli(ByRef ht As Hashtable, ByRef ht_cust As Hashtable, ByRef ctrlPadre As Windows.Forms.Control, ByRef livello As Integer, Optional ByVal strPadre As String = "")
        ht = New Hashtable
        ht_cust = New Hashtable

        If Not String.IsNullOrEmpty(strPadre) Then
            ctrlPadre = ctrlPadre.Controls(strPadre)
        End If

        getProprietaOggetto(ht, ctrlPadre)
        getProprietaOggettoCustom(ht_cust, ctrlPadre)

        If isOggettoSalvabile(ctrlPadre) Then
            salvaInDB(ht, ht_cust, ctrlPadre.GetType, ctrlPadre.Parent.Name, ctrlPadre.Name, livello)
        End If

        If ctrlPadre.HasChildren Then
            For Each my_ctrl As Windows.Forms.Control In ctrlPadre.Controls
                getProprietaFigli(ht, ht_cust, my_ctrl, livello + 1)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Replaces the whole table with the tree under objPartenza, or under its child named
    ''' strPartenza, with layout suspended during the save.
    ''' </summary>
    Public Sub SalvaPosizioneOggetti(ByRef frm As Windows.Forms.Form, ByVal objPartenza As Windows.Forms.Control, Optional ByVal strPartenza As String = "")
        cForm = frm
        cForm.SuspendLayout()

        Dim objTemp As Windows.Forms.Control

        If strPartenza = "" Then
            objTemp = objPartenza
        Else
            objTemp = objPartenza.Controls(strPartenza)
        End If

        ' The starting control is moved to 0,0 so its stored Location is the origin, then put back
        ' after the walk.
        Dim loc As Point = objTemp.Location
        objTemp.Location = Point.Empty

        ' The properties panel is detached first so it is not saved as part of the tree.
        strPadreOggetti.Controls.Remove(objProprietaCorrente.panProprieta)

        Dim strSQL As String = "DELETE FROM tblPosizioniOggetti"
        ' The DELETE runs inside apriConnessione, so the old rows are gone before the walk inserts
        ' the new ones.
        apriConnessione(strSQL)

        Dim ht As New Hashtable
        Dim ht_cust As New Hashtable

        getProprietaFigli(ht, ht_cust, objPartenza, 0, strPartenza)
        chiudiConnessione()

        objTemp.Location = loc
        cForm.ResumeLayout()
    End Sub
End Module
