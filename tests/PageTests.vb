''' <summary>One test a job of the page, through the running site: the page class, its code-behind,
''' the BLLs and PostgreSQL as the program joins them.</summary>
Public Class PageTests
    ''' <summary>
    ''' Goes from the test binaries' folder up into src/App_Data, where GenFunction.AddToLogFile
    ''' appends its entries.
    ''' </summary>
    Private Shared ReadOnly LogFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "src", "App_Data", "ErrorLog.txt")

    <Fact>
    Public Sub OpenListsTheClinicsMappingsHighestRoomFirst()
        Dim _Rooms() As Integer = NewClinic("OPEN", "UOPEN", "Open Low", "Open High")
        Map("OPEN", _Rooms(0))
        Map("OPEN", _Rooms(1), "RV")
        ' This mapping is for the same user under another clinic, so it must stay out of the OPEN
        ' listing.
        Map("OPENX", NewClinic("OPENX", "UOPEN", "Open Elsewhere")(0))
        ' OPENE has no rooms, which gives the empty-list case below.
        NewClinic("OPENE", "UOPEN")

        Dim _Site As Site = Site.SignIn("UOPEN", "OPEN")
        Dim _Html As String = _Site.Html
        ' The range 1 to the index of "Open Low" asserts that "Open High", the later room with the
        ' higher serial, is listed first.
        Assert.InRange(_Html.IndexOf("Open High"), 1, _Html.IndexOf("Open Low"))
        ' REVISIT is part of the type text for code RV.
        Assert.Contains("REVISIT", _Html)
        Assert.DoesNotContain("Open Elsewhere", _Html)
        Assert.DoesNotContain("No Data Found", _Html)
        Assert.Contains("SetDatatable();", _Site.Scripts())
        ' The first listing row, found by its bgcolor attribute, must have seven cells.
        Assert.Equal(7, Regex.Matches(Regex.Match(_Html, "<tr bgcolor.*?</tr>", RegexOptions.Singleline).Value, "<td").Count)

        ' A new Site has no cookie, so this sign-in starts a fresh session for clinic OPENE.
        _Html = Site.SignIn("UOPEN", "OPENE").Html
        Assert.Contains("No Data Found", _Html)
        Assert.Contains("name=""btnAdd""", _Html)
    End Sub

    <Fact>
    Public Sub WithoutSessionThePageSendsToSignInAndTheSearchSaysSessionExpired()
        Dim _Site As New Site
        ' Without a sign-in the session lacks UserCode and HoCode. CheckTVSession redirects, and
        ' Path records where the redirects ended.
        Dim _Html As String = _Site.Send(Site.PagePath, Nothing, Nothing)
        Assert.Equal("/SignIn.axd", _Site.Path)
        Assert.Contains("name=""UserCode""", _Html)
        ' With no session, the page method answers "Session Expired" instead of a room list.
        Assert.Contains("Session Expired", _Site.LoadAjax("Type", "Room", "ClinicId", "GEN", "sFilter", "ROOM", "SelId", ""))
    End Sub

    <Fact>
    Public Sub AddOpensTheDialogWithTheUsersClinicsAndTheSessionClinicsCounters()
        NewClinic("ADDA", "UADD")
        ' UADD sits in two groups, which keeps the clinic list enabled; ADDB is the session clinic
        ' and comes preselected.
        NewClinic("ADDB", "UADD")
        Dim _Site As Site = Site.SignIn("UADD", "ADDB")
        ' An image button click is posted as its .x and .y coordinates.
        Dim _Html As String = _Site.Post("btnAdd.x", "1", "btnAdd.y", "1")
        Assert.Contains("<option value=""ADDA"">ADDA Clinic</option>", _Html)
        Assert.Contains("<option selected=""selected"" value=""ADDB"">ADDB Clinic</option>", _Html)
        Assert.DoesNotContain("aspNetDisabled", _Html)
        ' Fields falls back to the first option when none is selected, so "--Select--" means no
        ' counter is chosen yet.
        Assert.Equal("--Select--", _Site.Fields()("CMBOPcounters"))
        Assert.Contains("ADDB Counter 2", _Html)
        Assert.DoesNotContain("ADDA Counter", _Html)
        Assert.Equal("AL", _Site.Fields()("cmbType"))
        Assert.Contains("$('#txtRoom').focus();", _Site.Scripts())
    End Sub

    <Fact>
    Public Sub RoomSearchListsMatchingOprRoomsHighlightedAndEncoded()
        NewClinic("FIND", "UFIND", "Ward O'Neil", "Other")
        DataAccess.Execute("INSERT INTO consulting_room (mh_code, trc_displayname, trc_type) VALUES ('FIND', 'Ward Procedure', 'PRC')")
        Dim _Site As Site = Site.SignIn("UFIND", "FIND")
        ' The filter is lower case and holds a quote. In the highlighted text the match is
        ' HTML-encoded, and in the InsertRooms script call it is JavaScript-escaped.
        Dim _List As String = _Site.LoadAjax("Type", "Room", "ClinicId", "FIND", "sFilter", "ward o'", "SelId", "")
        Assert.Contains("<span style='color:red'>ward o&#39;</span>Neil", _List)
        Assert.Contains("InsertRooms('Ward O\u0027Neil',", _List)
        Assert.DoesNotContain("Procedure", _List)
        Assert.DoesNotContain("Other", _List)
        ' "Proc" does match the PRC room's name, yet the answer is empty: only OPR rooms are
        ' listed.
        Assert.Contains("No Rooms Found", _Site.LoadAjax("Type", "Room", "ClinicId", "FIND", "sFilter", "Proc", "SelId", ""))
    End Sub

    <Fact>
    Public Sub SaveStoresThePickedRoomAndWarnsWithoutOne()
        Dim _Room As Integer = NewClinic("SAVE", "USAVE", "Save Room")(0)
        Dim _Site As Site = Site.SignIn("USAVE", "SAVE")
        _Site.Post("btnAdd.x", "1", "btnAdd.y", "1")
        ' Typing a name without picking it from the list leaves hdnRoomSlNo empty, so the save is
        ' refused and no row is written.
        _Site.Post("txtRoom", "Save Room", "btSave", "Save[Alt+S]")
        Assert.Contains("ShowError('Warning','Please select room');", _Site.Scripts())
        Assert.Equal(0L, Scalar("SELECT count(*) FROM room_mapping WHERE mh_code = 'SAVE'"))

        ' This sets hdnRoomSlNo the way picking a room from the search list would.
        Dim _Html As String = _Site.Post("hdnRoomSlNo", _Room, "CMBOPcounters", "SAVE2", "cmbType", "BR", "btSave", "Save[Alt+S]")
        Assert.Contains("ShowError('Info','Mapping saved successfully');", _Site.Scripts())
        Assert.DoesNotContain("id=""divEntry""", _Html)
        Assert.Contains("BOOKED AND REVISIT", _Html)
        ' ItemArray holds the row's values, and the Boolean active prints as True.
        Assert.Equal("SAVE SAVE2 BR USAVE True", String.Join(" ", DataAccess.GetDataTable("SELECT mh_code, cn_code, tdc_optype, user_code, active FROM room_mapping WHERE trn_slno = @p0", _Room).Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub EditFillsTheDialogAndSaveChangesThatMapping()
        Dim _Rooms() As Integer = NewClinic("EDIT", "UEDIT", "Edit Before", "Edit After")
        Dim _Mapping As Integer = Map("EDIT", _Rooms(0), "RV")
        Dim _Site As Site = Site.SignIn("UEDIT", "EDIT")
        ' RptView$ctl01 is the naming container of the listing's first repeater item.
        Dim _Html As String = _Site.Post("RptView$ctl01$btnedit.x", "1", "RptView$ctl01$btnedit.y", "1")
        Dim _Fields As Dictionary(Of String, String) = _Site.Fields()
        Assert.Contains("<option selected=""selected"" value=""EDIT"">", _Html)
        ' EDIT1 is counter 1, the one Map always assigns.
        Assert.Equal({"Edit Before", _Rooms(0).ToString, _Mapping.ToString, "EDIT1", "RV"}, {_Fields("txtRoom"), _Fields("hdnRoomSlNo"), _Fields("hdnTmnSlNo"), _Fields("CMBOPcounters"), _Fields("cmbType")})

        ' hdnTmnSlNo still holds the mapping serial from the edit, so the save updates that row
        ' rather than inserting a second one.
        Assert.Contains("Mapping saved successfully", _Site.Post("txtRoom", "Edit After", "hdnRoomSlNo", _Rooms(1), "btSave", "Save[Alt+S]"))
        Dim _Rows As DataTable = DataAccess.GetDataTable("SELECT tmn_slno, trn_slno FROM room_mapping WHERE mh_code = 'EDIT'")
        Assert.Equal(1, _Rows.Rows.Count)
        Assert.Equal({_Mapping, _Rooms(1)}, _Rows.Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub DeleteAsksThenRemovesTheMappingFromTheList()
        Map("DEL", NewClinic("DEL", "UDEL", "Delete Room")(0))
        Dim _Site As Site = Site.SignIn("UDEL", "DEL")
        ' The first post only asks; the CreateDialog script opens the confirmation.
        _Site.Post("RptView$ctl01$btnDelete.x", "1", "RptView$ctl01$btnDelete.y", "1")
        Assert.Contains("CreateDialog();", _Site.Scripts())
        ' Posting __EVENTTARGET btnDelete confirms, and the mapping chosen by the earlier post is
        ' deleted.
        Dim _Html As String = _Site.Post("__EVENTTARGET", "btnDelete")
        Assert.Contains("ShowError('Info','Mapping deleted successfully');", _Site.Scripts())
        Assert.DoesNotContain("Delete Room", _Html)
        Assert.Contains("No Data Found", _Html)
    End Sub

    <Fact>
    Public Sub CloseHidesTheDialogAndShowsTheList()
        Map("CLOSE", NewClinic("CLOSE", "UCLOSE", "Close Room")(0))
        Dim _Site As Site = Site.SignIn("UCLOSE", "CLOSE")
        Assert.Contains("id=""divEntry""", _Site.Post("btnAdd.x", "1", "btnAdd.y", "1"))
        ' The button is posted with its caption as value, as a browser sends a clicked submit
        ' button.
        Dim _Html As String = _Site.Post("btnClose", "Close[Alt+O]")
        Assert.DoesNotContain("id=""divEntry""", _Html)
        Assert.Contains("Close Room", _Html)
        Assert.Contains("SetDatatable();", _Site.Scripts())
    End Sub

    <Fact>
    Public Sub AFailingHandlerWritesAnEntryToTheLogFile()
        ' The log's length is recorded first, so only the text this test adds is searched.
        Dim _Before As Long = If(IO.File.Exists(LogFile), New IO.FileInfo(LogFile).Length, 0)
        ' A request without SelId makes LoadAjax throw.
        Assert.Equal("0", Site.SignIn("ULOG", "GEN").LoadAjax("Type", "Room", "ClinicId", "GEN", "sFilter", "ROOM"))
        ' The failing page method answers "0" and logs an entry that names LoadAjax.
        Assert.Contains("Method : LoadAjax", IO.File.ReadAllText(LogFile).Substring(_Before))
    End Sub

    <Fact>
    Public Sub TheClinicListIsLockedForOneGroupAndListsHospitalsForANonCentralHospital()
        NewClinic("LOCK", "ULOCK")
        ' With one group only, the clinic list is rendered disabled.
        Assert.Contains("aspNetDisabled", Site.SignIn("ULOCK", "LOCK").Post("btnAdd.x", "1", "btnAdd.y", "1"))
        ' With no central hospital, the dialog lists hospitals instead of clinics and keeps the
        ' list disabled.
        DataAccess.Execute("UPDATE hospital SET central_hospital = FALSE")
        Try
            Dim _Html As String = Site.SignIn("ULOCK", "LOCK").Post("btnAdd.x", "1", "btnAdd.y", "1")
            Assert.Contains("value=""CH"">City Hospital</option>", _Html)
            Assert.DoesNotContain("LOCK Clinic", _Html)
            Assert.Contains("aspNetDisabled", _Html)
        Finally
            ' Finally restores central_hospital, so other tests see the loaded state even if an
            ' assert fails.
            DataAccess.Execute("UPDATE hospital SET central_hospital = TRUE")
        End Try
    End Sub
End Class
