Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>One room to OP counter mapping; TmnSlNo 0 is a mapping not stored yet.</summary>
    Public Class TVDisplayRoomsMappingDto
        Public Property TmnSlNo As Integer
        Public Property MhCode As String
        Public Property TrnSlNo As Integer
        Public Property UserCode As String
        Public Property RmdEdDate As Date
        Public Property OPTYPE As String
        Public Property CnCode As String
    End Class
End Namespace
