''' <summary>
''' The fingerprint notifications that the customer card sends to and reads from tblNotifiche: the
''' members of Calrara's mdlImpronte that GEST_CD uses, plus the notification connection and
''' recordset, in the ADODB style of mdlGenericFunction.
''' </summary>
Module mdlImpronte
    Public id_segnalato As String
    Public mioNome As String
    Public cnNotifiche As New ADODB.Connection
    Public rsNotifiche As New ADODB.Recordset

    Public Sub setNomePC()
        mioNome = Environment.MachineName
    End Sub

    ''' <summary>With bApri the notification connection is opened on strConn, otherwise it is closed.</summary>
    Public Sub ApriConnessioneNotifiche(ByVal bApri As Boolean)
        If bApri Then
            If cnNotifiche.State = ADODB.ObjectStateEnum.adStateClosed Then cnNotifiche.Open(strConn)
        ElseIf cnNotifiche.State = ADODB.ObjectStateEnum.adStateOpen Then
            cnNotifiche.Close()
        End If
    End Sub

    Public Sub ApriRecordsetNotifiche(ByVal sql As String)
        ApriConnessioneNotifiche(True)
        If rsNotifiche.State = ADODB.ObjectStateEnum.adStateOpen Then rsNotifiche.Close()
        rsNotifiche = New ADODB.Recordset
        rsNotifiche.Open(sql, cnNotifiche, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
    End Sub

    Public Sub InviaRichiestaNotifica(ByVal tipo As tipoNotifica, Optional ByVal dato As String = "", Optional ByVal destinazione As String = "")
        EseguiQueryParametri("INSERT INTO tblNotifiche (fonte,operazione,data,ora,dato,destinazione) VALUES (@p0,@p1,@p2,@p3,@p4,@p5)",
                             mioNome, CInt(tipo), FormatDateTime(Now, DateFormat.ShortDate), FormatDateTime(Now, DateFormat.LongTime), dato, destinazione)
    End Sub
End Module
