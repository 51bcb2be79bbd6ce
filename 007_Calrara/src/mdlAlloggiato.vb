''' <summary>
''' Holds guest data in objAlloggiato and provides the helpers for registering guests: search
''' queries over the STATI, COMUNI and DOCUMENTI code tables, lookups that turn a description back
''' into its code, a fixed-width encoding of each guest, and loaders for combo boxes and the guest
''' list view. getQueryRicerca reads its column lists from the shared strQueryAlloggiati, so
''' inizializzaQueryAlloggiati must run first. getCodificaAlloggiati builds one line per guest, and
''' setFileAlloggiati appends that line to a file.
''' </summary>
Public Module mdlAlloggiato

    Public Enum tipoRicerca
        CITTADINANZA
        LUOGO_DI_NASCITA
        LUOGO_DI_RESIDENZA
        TIPO_DI_DOCUMENTO
        LUOGO_DI_RILASCIO_DEL_DOCUMENTO
    End Enum

    Public Enum tipoLuogo
        ITALIA
        ESTERO
    End Enum

    Public Enum tipoConfronto
        AND_
        OR_
    End Enum

    Public Enum tipoOspite
        ALLOGGIATO = 1
        OSPITE = 2
    End Enum

    ''' <summary>
    ''' Holds one guest's data as strings; getCodificaAlloggiati writes every field except id,
    ''' idcliente and provincia_rilascio_documento.
    ''' </summary>
    Public Structure objAlloggiato

        Dim id As String

        Dim idcliente As String

        Dim tipo_alloggiato As String

        Dim data_arrivo As String

        Dim cognome As String

        Dim nome As String

        Dim sesso As String

        Dim data_nascita As String

        Dim comune_nascita As String

        Dim provincia_nascita As String

        Dim stato_nascita As String

        Dim cittadinanza As String

        Dim comune_residenza As String

        Dim provincia_residenza As String

        Dim stato_residenza As String

        Dim indirizzo As String

        Dim tipo_documento As String

        Dim numero_documento As String

        Dim luogo_rilascio_documento As String

        Dim provincia_rilascio_documento As String

    End Structure

    Public all As objAlloggiato

    ''' <summary>
    ''' Each member is a comma-separated pair giving a table's code column and then its description
    ''' column.
    ''' </summary>
    Public Structure queryAlloggiati

        Dim DOCUMENTI As String

        Dim STATI As String

        Dim COMUNI As String

        Dim TIPO_ALLOGGIATI As String

    End Structure

    Public strQueryAlloggiati As queryAlloggiati

    Public Sub inizializzaQueryAlloggiati()
        With strQueryAlloggiati

            .COMUNI = "idcomune,comune"

            .DOCUMENTI = "iddocumento,documento"

            .STATI = "idstato,stato"

            .TIPO_ALLOGGIATI = "idtipo_alloggiato,tipo_alloggiato"

        End With

    End Sub

    ''' <summary>
    ''' Builds a SELECT over one code table chosen by the search kind; birth, residence and issue
    ''' places use COMUNI for Italy and STATI otherwise. A non-empty value is matched against the
    ''' leading characters of each listed column, with the conditions joined by AND or OR and the
    ''' trailing connector trimmed. Example: value RO with CITTADINANZA and OR gives Select * from
    ''' STATI WHERE LEFT(idstato,2)='RO' OR LEFT(stato,2)='RO' order by stato.
    ''' </summary>
    Public Function getQueryRicerca(ByVal strValore As String, ByVal strRicerca As tipoRicerca, ByVal strLuogo As tipoLuogo, ByVal strConfronto As tipoConfronto) As String

        Dim str As String = "Select * from "
        Dim vt() As String = Nothing

        With strQueryAlloggiati

            Select Case strRicerca

                Case tipoRicerca.CITTADINANZA

                    str += "STATI"

                    vt = Split(.STATI, ",")

                Case tipoRicerca.LUOGO_DI_NASCITA, tipoRicerca.LUOGO_DI_RESIDENZA, tipoRicerca.LUOGO_DI_RILASCIO_DEL_DOCUMENTO

                    If strLuogo = tipoLuogo.ITALIA Then

                        str += "COMUNI"

                        vt = Split(.COMUNI, ",")

                    Else

                        str += "STATI"

                        vt = Split(.STATI, ",")

                    End If

                Case tipoRicerca.TIPO_DI_DOCUMENTO

                    str += "DOCUMENTI"

                    vt = Split(.DOCUMENTI, ",")

            End Select

        End With

        If strValore <> "" Then

            str += " WHERE "

            For i As Integer = 0 To vt.Length - 1

                str += " LEFT(" & vt(i) & "," & Len(strValore) & ")='" & getStringaXSql(strValore) & "'"

                str += IIf(strConfronto = tipoConfronto.AND_, " AND ", " OR ")

            Next

            str = getStringaSenzaFinale(str, 4)

        End If

        ' Sorting on the second listed column orders the results by description, not by code.
        str += " order by " & vt(1)

        Return str

    End Function

    ''' <summary>
    ''' Concatenates the fields in a fixed order, passing each one to getStringaConSpazi with its
    ''' own width. The widths add up to 236 per record, so changing any one width moves every later
    ''' field.
    ''' </summary>
    Public Function getCodificaAlloggiati(ByVal obj As objAlloggiato) As String

        Dim str As String = ""

        str += getStringaConSpazi(obj.tipo_alloggiato, 2)

        str += getStringaConSpazi(obj.data_arrivo, 10)

        str += getStringaConSpazi(obj.cognome, 50)

        str += getStringaConSpazi(obj.nome, 30)

        str += getStringaConSpazi(obj.sesso, 1)

        str += getStringaConSpazi(obj.data_nascita, 10)

        str += getStringaConSpazi(obj.comune_nascita, 9)

        str += getStringaConSpazi(obj.provincia_nascita, 2)

        str += getStringaConSpazi(obj.stato_nascita, 9)

        str += getStringaConSpazi(obj.cittadinanza, 9)

        str += getStringaConSpazi(obj.comune_residenza, 9)

        str += getStringaConSpazi(obj.provincia_residenza, 2)

        str += getStringaConSpazi(obj.stato_residenza, 9)

        str += getStringaConSpazi(obj.indirizzo, 50)

        str += getStringaConSpazi(obj.tipo_documento, 5)

        str += getStringaConSpazi(obj.numero_documento, 20)

        str += getStringaConSpazi(obj.luogo_rilascio_documento, 9)

        Return str

    End Function

    ''' <summary>
    ''' Appends to the file and creates it if needed. Each record is followed by CRLF except the one
    ''' flagged as last, so bUltimo should be True only for the final guest.
    ''' </summary>
    Public Sub setFileAlloggiati(ByVal strNomeFile As String, ByVal bUltimo As Boolean, ByVal obj As objAlloggiato)

        My.Computer.FileSystem.WriteAllText(strNomeFile, getCodificaAlloggiati(obj) & IIf(bUltimo = True, "", vbCrLf), True)

    End Sub

    ''' <summary>
    ''' Each item is the date text plus a label, and getDataDaStringa later reads the date back from
    ''' the first ten characters.
    ''' </summary>
    Public Sub CaricaComboDataArrivo(ByVal cmb As ComboBox)
        With cmb
            .Items.Clear()
            .Items.Add(Date.Today & " - OGGI")
            .Items.Add(DateAdd(DateInterval.Day, -1, Date.Today) & " - IERI")
            .SelectedIndex = 0
        End With

    End Sub

    Public Sub CaricaComboTipoAlloggiato(ByVal cmb As ComboBox)

        Dim str As String = "Select idtipo_alloggiato,tipo_alloggiato from Codici_TipoAlloggiato order by idtipo_alloggiato"

        VisualizzaInCombo(cmb, str, "tipo_alloggiato", Nothing)

        ' The blank entry is inserted after loading, so it stays at index 0 and the type can be
        ' left unset.
        cmb.Items.Insert(0, "")

    End Sub

    Public Function getDataDaStringa(ByVal stringa As String) As String

        Return Mid(stringa, 1, 10)

    End Function

    ''' <summary>
    ''' This lookup and the three below it escape the description with getStringaXSql. Each one
    ''' reads the matching code field from its table through the general connection.
    ''' </summary>
    Public Function getTipoAlloggiato(ByVal stringa As String) As Integer

        Return getCampoDaRs("Codici_TipoAlloggiato", "tipo_alloggiato='" & getStringaXSql(stringa) & "'", "idtipo_alloggiato", Nothing, objConnessioni.strConnGenerale)

    End Function

    Public Function getStato(ByVal stringa As String) As String

        Return getCampoDaRs("Stati", "stato='" & getStringaXSql(stringa) & "'", "idstato", Nothing, objConnessioni.strConnGenerale)

    End Function

    Public Function getComune(ByVal stringa As String) As String

        Return getCampoDaRs("Comuni", "comune='" & getStringaXSql(stringa) & "'", "idcomune", Nothing, objConnessioni.strConnGenerale)

    End Function

    Public Function getDocumento(ByVal stringa As String) As String

        Return getCampoDaRs("Documenti", "documento='" & getStringaXSql(stringa) & "'", "iddocumento", Nothing, objConnessioni.strConnGenerale)

    End Function


    Public Function CercaCliente() As String

        Dim str As String = "Select idcliente,nome + ' ' + cognome from tblAlloggiatiSchedeAlloggiati"

        Dim ric As New frmRicerca

        Dim strRitorno As String = ric.visualizza("Schede clienti", str, "idcliente,nome + ' ' + cognome", 0)

        Return strRitorno

    End Function

    ''' <summary>
    ''' The left join keeps cards that have no tblAlloggiatiCheck row. strWhere is raw SQL appended
    ''' as is, and it is joined with AND when a date filter has already opened WHERE. Without
    ''' strCampiOrder, rows sort by client, card id, arrival and document type.
    ''' </summary>
    Public Sub CaricaLstAlloggiati(ByVal lstView As ListView, Optional ByVal strData As String = "", Optional ByVal strWhere As String = "", Optional ByVal strCampiOrder As String = "")

        Dim str As String = "Select idcliente,tipo_alloggiato,data_in,data_out,nome,cognome,sesso,data_nascita,tblAlloggiatiSchedeAlloggiati.id " &
                            " from tblAlloggiatiSchedeAlloggiati LEFT JOIN tblAlloggiatiCheck on  tblAlloggiatiSchedeAlloggiati.id = tblAlloggiatiCheck.id "

        If strData <> "" Then

            str = str & " WHERE data_in ='" & getStringaXSql(getDataDaStringa(strData)) & "' "

        End If

        If strWhere <> "" Then

            If strData <> "" Then
                str += " AND "
            Else
                str += " WHERE "
            End If

            str += strWhere

        End If

        If strCampiOrder = "" Then

            str += " order by idcliente,tblAlloggiatiSchedeAlloggiati.id,data_in,tipo_doc"

        Else
            str += " order by " & strCampiOrder
        End If

        CaricaRecordsetInListView(str, lstView, True, "id")

        lstView.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

    End Sub

    ''' <summary>
    ''' Looks up the code for the type's description and returns True only when that code is below
    ''' 19.
    ''' </summary>
    Public Function isCapo(ByVal strTipoAlloggiato As String) As Boolean

        If getTipoAlloggiato(strTipoAlloggiato) < 19 Then

            Return True

        Else

            Return False

        End If

    End Function


End Module
