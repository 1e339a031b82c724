''' <summary>
''' Holds one player's record as thirteen settable properties, which the constructor fills straight
''' from its arguments in declaration order.
''' </summary>
Public Class Players

    Public Property sID As String
    Public Property sArea As String
    Public Property sName As String
    Public Property sTeam As String
    Public Property sType As String
    Public Property iAge As Integer
    Public Property iLevel As Integer
    Public Property sCategory As String
    Public Property lIsStar As Boolean
    ''' <summary>
    ''' These timestamp and creation values are kept as plain strings; nothing here parses, formats
    ''' or validates them.
    ''' </summary>
    Public Property sLastUpdate As String
    Public Property sLastSeen As String
    Public Property sCreated As String
    Public Property sCreatedDate As String

    ''' <summary>
    ''' Every argument is ByRef but only read, so the caller's variables stay unchanged; no argument
    ''' is checked, so Nothing strings are stored as given.
    ''' </summary>
    Sub New(ByRef sInID As String, ByRef sInArea As String, ByRef sInName As String, ByRef sInTeam As String, ByRef sInType As String, ByRef iInAge As Integer,
            ByRef iInLevel As Integer, ByRef sInCategory As String, ByRef lInIsStar As Boolean, ByRef sInLastUpdate As String,
            ByRef sInLastSeen As String, ByRef sInCreated As String, ByRef sInCreatedDate As String)
        sID = sInID
        sArea = sInArea
        sName = sInName
        sTeam = sInTeam
        sType = sInType
        iAge = iInAge
        iLevel = iInLevel
        sCategory = sInCategory
        lIsStar = lInIsStar
        sLastUpdate = sInLastUpdate
        sLastSeen = sInLastSeen
        sCreated = sInCreated
        sCreatedDate = sInCreatedDate
    End Sub

End Class
