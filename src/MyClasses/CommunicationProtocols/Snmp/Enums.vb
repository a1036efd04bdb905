' Wire values that the SNMP code casts to and from directly: the context tags that identify each
' PDU kind, and the error-status codes an agent returns.
Namespace Global.MyClasses.CommunicationProtocols.Snmp.Enums

    ''' <summary>Context tags of the SNMP PDUs (RFC 3416).</summary>
    Public Enum PduType As Byte
        ''' <summary>
        ''' A0 is context class, constructed, tag 0. The others follow the same pattern, so Report
        ''' is tag 8.
        ''' </summary>
        GetRequest = &HA0
        Response = &HA2
        SetRequest = &HA3
        Report = &HA8
    End Enum

    ''' <summary>error-status of a response PDU.</summary>
    Public Enum ErrorStatus
        ''' <summary>
        ''' Codes 0 to 5 are the SNMPv1 set, and 6 onward are the v2c additions.
        ''' </summary>
        noError = 0
        tooBig = 1
        noSuchName = 2
        badValue = 3
        [readOnly] = 4
        genErr = 5
        noAccess = 6
        wrongType = 7
        wrongLength = 8
        wrongEncoding = 9
        wrongValue = 10
        noCreation = 11
        inconsistentValue = 12
        resourceUnavailable = 13
        commitFailed = 14
        undoFailed = 15
        authorizationError = 16
        notWritable = 17
        inconsistentName = 18
    End Enum

End Namespace
