Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>The TV display's room mappings; MappingType "OP" is the OP token call screen's kind.</summary>
    Public Class TVDisplaySystemBLL
        ''' <summary>Active OP mappings of a clinic, with the clinic, room and counter names and the
        ''' type's text; a non-empty mapping or room serial narrows to it.</summary>
        Public Function GetOpTokenRoomMapping(ByVal HoCode As String, ByVal TmnSlNo As String, ByVal TrnSlNo As String) As DataTable
            Return DataAccess.GetDataTable("SELECT m.tmn_slno AS ""TMN_SLNO"", m.mh_code AS ""MH_CODE"", c.mhc_desc AS ""MHC_DESC"", " &
                "m.trn_slno AS ""TRN_SLNO"", r.trc_displayname AS ""TRC_DISPLAYNAME"", m.cn_code AS ""CN_CODE"", " &
                "o.cnc_desc AS ""CNC_DESC"", m.tdc_optype AS ""TDC_OPTYPE"", t.ot_desc AS ""Type"" " &
                "FROM room_mapping m JOIN clinic c ON c.mh_code = m.mh_code JOIN consulting_room r ON r.trn_slno = m.trn_slno " &
                "LEFT JOIN op_counter o ON o.cn_code = m.cn_code LEFT JOIN op_type t ON t.ot_code = m.tdc_optype " &
                "WHERE m.active AND m.mapping_type = 'OP' AND m.mh_code = @p0 " &
                "AND (@p1 = '' OR m.tmn_slno::text = @p1) AND (@p2 = '' OR m.trn_slno::text = @p2)", HoCode, TmnSlNo, TrnSlNo)
        End Function

        ''' <summary>Inserts the mapping when its TmnSlNo is 0, else updates that active mapping;
        ''' "True" when a row was written, "False" when none was.</summary>
        Public Function SaveDisplayRoomMapping(ByVal Dto As Domain.TVDisplayRoomsMappingDto, ByVal MappingType As String) As String
            With Dto
                If .TmnSlNo = 0 Then
                    Return (DataAccess.Execute("INSERT INTO room_mapping (mh_code, trn_slno, cn_code, tdc_optype, mapping_type, user_code, rmd_eddate, active) " &
                        "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, TRUE)", .MhCode, .TrnSlNo, .CnCode, .OPTYPE, MappingType, .UserCode, .RmdEdDate) > 0).ToString
                End If
                Return (DataAccess.Execute("UPDATE room_mapping SET mh_code = @p0, trn_slno = @p1, cn_code = @p2, tdc_optype = @p3, user_code = @p5, rmd_eddate = @p6 " &
                    "WHERE tmn_slno = @p7 AND mapping_type = @p4 AND active", .MhCode, .TrnSlNo, .CnCode, .OPTYPE, MappingType, .UserCode, .RmdEdDate, .TmnSlNo) > 0).ToString
            End With
        End Function

        ''' <summary>Marks the clinic's mapping inactive, with who did it and when; "True" or "False" as for a save.</summary>
        Public Function DeleteDisplayRoomMapping(ByVal TmnSlNo As String, ByVal HoCode As String, ByVal UserCode As String, ByVal MappingType As String) As String
            Return (DataAccess.Execute("UPDATE room_mapping SET active = FALSE, user_code = @p2, rmd_eddate = now() " &
                "WHERE tmn_slno::text = @p0 AND mh_code = @p1 AND mapping_type = @p3 AND active", TmnSlNo, HoCode, UserCode, MappingType) > 0).ToString
        End Function

        ''' <summary>The clinic's rooms, of every type, whose upper-cased name holds the filter; the filter
        ''' comes upper-cased with its quotes doubled. Rooms that already have an active mapping of this
        ''' type are left out, except the room SelId.</summary>
        Public Function GetTVConsultingRoomsforSearch(ByVal ClinicId As String, ByVal Filter As String, ByVal SelId As String, ByVal MappingType As String) As DataTable
            Return DataAccess.GetDataTable("SELECT r.trn_slno AS ""TRN_SLNO"", r.trc_displayname AS ""TRC_DISPLAYNAME"", r.trc_type AS ""TRC_TYPE"" " &
                "FROM consulting_room r WHERE r.mh_code = @p0 AND strpos(upper(r.trc_displayname), @p1) > 0 " &
                "AND (r.trn_slno::text = @p2 OR NOT EXISTS (SELECT 1 FROM room_mapping m WHERE m.trn_slno = r.trn_slno AND m.active AND m.mapping_type = @p3)) " &
                "ORDER BY r.trc_displayname", ClinicId, Filter.Replace("''", "'"), SelId, MappingType)
        End Function

        Public Function GetOPcounters(ByVal HoCode As String) As DataTable
            Return DataAccess.GetDataTable("SELECT cn_code AS ""CN_CODE"", cnc_desc AS ""CNC_DESC"" FROM op_counter WHERE mh_code = @p0 ORDER BY cn_code", HoCode)
        End Function
    End Class
End Namespace
