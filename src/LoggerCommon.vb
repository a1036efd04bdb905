Module LoggerCommon

    ''' <summary>
    ''' Module fields are global, so every form shares this one range.
    ''' </summary>
    Public BeginFrom, EndTo As Date

    '******************************************************
    'MIN DATE ACCEPTABLE IN THE LOG GRAPH
    '******************************************************
    Public BeginFrom_MinDate As Date

End Module
