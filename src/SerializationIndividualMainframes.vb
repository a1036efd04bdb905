''' <summary>
''' Alarm fields pair an OID with a value type and keep the alarm conditions for that type, either
''' strings or integer operator and value pairs.
''' </summary>
<Serializable()>
Public Class ThirdPartsAlarmField
    Public OID As String
    Public Type As ThirdPartsAlarmFieldType
    Public OctetStringAlarmConditions As List(Of String)
    Public IntegerAlarmConditions As List(Of ThirdPartsIntegerAlarmCondition)

    Public Sub New(OID As String, Type As ThirdPartsAlarmFieldType)
        Me.OID = OID
        Me.Type = Type

        ' Only OctetString gets a string list, and any other type gets the integer list, so the
        ' unused list stays Nothing.
        If Type = ThirdPartsAlarmFieldType.OctetString Then
            OctetStringAlarmConditions = New List(Of String)
        Else
            IntegerAlarmConditions = New List(Of ThirdPartsIntegerAlarmCondition)
        End If
    End Sub
End Class

<Serializable()>
Public Class ThirdPartsIntegerAlarmCondition
    Public AlarmOperator As ThirdPartsIntegerAlarmConditionOperator
    Public AlarmValue As Integer
End Class
