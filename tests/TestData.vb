''' <summary>Rows of the tests' own, each test under clinic codes of its own.</summary>
Public Module TestData
    ''' <summary>A clinic with the user in its group, the counters Code1 and Code2, and OPR rooms of
    ''' these names; returns the rooms' serials.</summary>
    Public Function NewClinic(ByVal Code As String, ByVal UserCode As String, ByVal ParamArray Rooms() As String) As Integer()
        DataAccess.Execute("INSERT INTO clinic VALUES (@p0, @p0 || ' Clinic')", Code)
        DataAccess.Execute("INSERT INTO user_group VALUES (@p1, @p0)", Code, UserCode)
        DataAccess.Execute("INSERT INTO op_counter VALUES (@p0 || '1', @p0, @p0 || ' Counter 1'), (@p0 || '2', @p0, @p0 || ' Counter 2')", Code)
        Return Rooms.Select(Function(r) CInt(Scalar("INSERT INTO consulting_room (mh_code, trc_displayname, trc_type) VALUES (@p0, @p1, 'OPR') RETURNING trn_slno", Code, r))).ToArray
    End Function

    ''' <summary>Maps the room to the clinic's counter 1; returns the mapping's serial.</summary>
    Public Function Map(ByVal Code As String, ByVal Room As Integer, Optional ByVal OpType As String = "AL", Optional ByVal Active As Boolean = True, Optional ByVal MappingType As String = "OP") As Integer
        Return Scalar("INSERT INTO room_mapping (mh_code, trn_slno, cn_code, tdc_optype, mapping_type, user_code, rmd_eddate, active) " &
            "VALUES (@p0, @p1, @p0 || '1', @p2, @p3, 'TEST', now(), @p4) RETURNING tmn_slno", Code, Room, OpType, MappingType, Active)
    End Function

    Public Function Scalar(ByVal Sql As String, ByVal ParamArray Values() As Object) As Object
        Return DataAccess.GetDataTable(Sql, Values).Rows(0)(0)
    End Function
End Module
