''' <summary>The rules that the BLLs hold, against the freshly loaded database.</summary>
Public Class MappingRulesTests
    ''' <summary>
    ''' The BLL keeps no fields, so one instance serves every test in the class.
    ''' </summary>
    Private ReadOnly _BLL As New TVDisplaySystemBLL

    <Fact>
    Public Sub SaveUpdatesThatMappingAndAnswersFalseWhenNothingIsWritten()
        ' Two rooms are made here. The mapping starts on the first, and the save moves it to the
        ' second.
        Dim _Rooms() As Integer = NewClinic("RSAVE", "URSAVE", "First", "Second")
        ' Map returns a non-zero serial, so SaveDisplayRoomMapping takes its UPDATE branch instead
        ' of inserting.
        Dim _Dto As New TVDisplayRoomsMappingDto With {.TmnSlNo = Map("RSAVE", _Rooms(0)), .MhCode = "RSAVE", .TrnSlNo = _Rooms(1), .CnCode = "RSAVE2", .OPTYPE = "NR", .UserCode = "URSAVE", .RmdEdDate = Date.Now}
        Assert.Equal("True", _BLL.SaveDisplayRoomMapping(_Dto, "OP"))
        Dim _Rows As DataTable = _BLL.GetOpTokenRoomMapping("RSAVE", "", "")
        Assert.Equal(1, _Rows.Rows.Count)
        ' Type is op_type's text joined in for the code NR; the loaded database holds "NEW
        ' REGISTRATION" for it.
        Assert.Equal({_Dto.TmnSlNo, _Rooms(1), "RSAVE2", "NEW REGISTRATION"}, {_Rows.Rows(0)("TMN_SLNO"), _Rows.Rows(0)("TRN_SLNO"), _Rows.Rows(0)("CN_CODE"), _Rows.Rows(0)("Type")})

        ' Once the row is inactive, the UPDATE's "AND active" matches nothing, so the save writes
        ' 0 rows and answers "False".
        DataAccess.Execute("UPDATE room_mapping SET active = FALSE WHERE tmn_slno = @p0", _Dto.TmnSlNo)
        Assert.Equal("False", _BLL.SaveDisplayRoomMapping(_Dto, "OP"))
    End Sub

    <Fact>
    Public Sub DeleteHidesTheMappingAndAnswersFalseWhenNothingIsRemoved()
        Dim _Mapping As Integer = Map("RDEL", NewClinic("RDEL", "URDEL", "Room")(0))
        ' The delete also filters on mh_code, so the wrong clinic GEN matches no row.
        Assert.Equal("False", _BLL.DeleteDisplayRoomMapping(_Mapping, "GEN", "URDEL", "OP"))
        Assert.Equal("True", _BLL.DeleteDisplayRoomMapping(_Mapping, "RDEL", "URDEL", "OP"))
        Assert.Equal(0, _BLL.GetOpTokenRoomMapping("RDEL", "", "").Rows.Count)
        ' The delete is soft: the row stays, and user_code now records who removed it.
        Assert.Equal("URDEL", Scalar("SELECT user_code FROM room_mapping WHERE tmn_slno = @p0", _Mapping))
        Assert.Equal("False", _BLL.DeleteDisplayRoomMapping(_Mapping, "RDEL", "URDEL", "OP"))
    End Sub

    <Fact>
    Public Sub TheListingHoldsOnlyActiveOpMappingsNarrowedBySerial()
        Dim _Rooms() As Integer = NewClinic("RLIST", "URLIST", "A", "B", "C", "D")
        Dim _Kept As Integer = Map("RLIST", _Rooms(0), "BR")
        Map("RLIST", _Rooms(1))
        Map("RLIST", _Rooms(2), Active:=False)
        Map("RLIST", _Rooms(3), MappingType:="TV")
        ' Of the four mappings, C (inactive) and D (type TV) drop out. The query has no ORDER BY,
        ' so the test sorts by TRN_SLNO descending and expects room B before room A.
        Assert.Equal({_Rooms(1), _Rooms(0)}, _BLL.GetOpTokenRoomMapping("RLIST", "", "").Select("", "TRN_SLNO DESC").Select(Function(r) r("TRN_SLNO")))
        ' The Integer _Kept is passed as the String TmnSlNo, which the SQL compares against
        ' tmn_slno::text.
        Dim _One As DataTable = _BLL.GetOpTokenRoomMapping("RLIST", _Kept, "")
        Assert.Equal({_Kept, "BOOKED AND REVISIT"}, {_One.Rows(0)("TMN_SLNO"), _One.Rows(0)("Type")})
        Assert.Equal(1, _One.Rows.Count)
        Assert.Equal(_Kept, _BLL.GetOpTokenRoomMapping("RLIST", "", _Rooms(0)).Rows.Cast(Of DataRow).Single()("TMN_SLNO"))
    End Sub

    <Fact>
    Public Sub RoomSearchIgnoresCaseFindsQuotesAndLeavesOutMappedRoomsButTheSelectedOne()
        ' The filter is sent with doubled quotes, as the page sends it, and the BLL undoes the
        ' doubling before strpos.
        Dim _Rooms() As Integer = NewClinic("RFIND", "URFIND", "Dr O'Brien", "Mapped o'brien", "Brien Free")
        DataAccess.Execute("INSERT INTO consulting_room (mh_code, trc_displayname, trc_type) VALUES ('RFIND', 'Lab O''Brien', 'LAB')")
        Map("RFIND", _Rooms(1))
        Dim _Names = Function(SelId As String) _BLL.GetTVConsultingRoomsforSearch("RFIND", "O''BRIEN", SelId, "OP").Rows.Cast(Of DataRow).Select(Function(r) r("TRC_DISPLAYNAME") & " " & r("TRC_TYPE"))
        ' With SelId empty, the mapped room is left out. The LAB room is kept because the search
        ' ignores room type, and "Brien Free" lacks "O'BRIEN".
        Assert.Equal({"Dr O'Brien OPR", "Lab O'Brien LAB"}, _Names(""))
        ' When SelId names the mapped room, that room comes back as well, in display-name order.
        Assert.Equal({"Dr O'Brien OPR", "Lab O'Brien LAB", "Mapped o'brien OPR"}, _Names(_Rooms(1)))
    End Sub
End Class
