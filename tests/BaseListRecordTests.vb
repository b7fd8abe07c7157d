Imports BaseListRecord = cspVarSetup.clsVarSetup.BaseListRecord

''' <summary>
''' Checks how clsVarSetup's nested records unpack, default and reset their settings, building each
''' one from property initializers and touching no files.
''' </summary>
Public Class BaseListRecordTests

    <Fact>
    Public Sub ClaimInsuranceSettingsAreUnpacked()
        ' Each of these strings packs several settings split on '/': the second part of CIcorpName
        ' becomes APIUrl, CIip gives Path then IP, and CIport gives ComPort, SMSGubun and the
        ' numeric Port 9100.
        Dim ci As New BaseListRecord.ClaimInsurance With {.CIcorpName = "corp/1", .CIip = "claims/127.0.0.1", .CIport = "COM3/2/9100"}
        Assert.Equal("1", ci.APIUrl)
        Assert.Equal("https://hwa.hiwebnet.com/api/v1", ci.Url)
        Assert.Equal("claims", ci.Path)
        Assert.Equal("127.0.0.1", ci.IP)
        Assert.True(ci.IsIPExists)
        Assert.Equal("COM3", ci.ComPort)
        Assert.Equal("2", ci.SMSGubun)
        Assert.Equal(9100, ci.Port)
    End Sub

    <Fact>
    Public Sub ClaimInsuranceMissingPartsFallBack()
        ' Without a second part, APIUrl is empty and Url uses the other address; a missing IP part
        ' leaves IsIPExists false, and a missing third CIport part gives Port 20101.
        Dim ci As New BaseListRecord.ClaimInsurance With {.CIcorpName = "corp", .CIip = "claims", .CIport = "COM3/1"}
        Assert.Equal("", ci.APIUrl)
        Assert.Equal("https://hwa.hiwebnet.kro.kr/api/v1", ci.Url)
        Assert.False(ci.IsIPExists)
        Assert.Equal(20101, ci.Port)
        ' A trailing '/' makes the third part present but empty, and converting that empty text
        ' throws InvalidCastException instead of falling back to 20101.
        ci.CIport = "COM3/1/"
        Assert.Throws(Of InvalidCastException)(Function() ci.Port)
    End Sub

    <Fact>
    Public Sub FixedFormSwitchesFollowCfUse()
        ' cfUse is a space-separated list of 0/1 flags read by position, one per form in the order
        ' asserted below, so "1 0 1 1 0 1 1 0" turns on the first, third, fourth, sixth and
        ' seventh forms.
        Dim cf As New BaseListRecord.CfUseForm With {.cfUse = "1 0 1 1 0 1 1 0"}
        Assert.True(cf.Use낙상위험도평가도구)
        Assert.False(cf.Use낙상사고발생보고서)
        Assert.True(cf.Use욕창위험도평가기록지)
        Assert.True(cf.Use통증평가기록지)
        Assert.False(cf.UseMMSE)
        Assert.True(cf.UseGDS)
        Assert.True(cf.UseCDR)
        Assert.False(cf.Use중증도판정도구)
    End Sub

    <Fact>
    Public Sub BlankCfUseTurnsAllOnWhileAShortListIsOffPastItsEnd()
        ' A blank cfUse turns every form on, even the eighth, while "1 1" covers only two
        ' positions and leaves the third onward off.
        Dim cf As New BaseListRecord.CfUseForm With {.cfUse = "  "}
        Assert.True(cf.Use중증도판정도구)
        cf.cfUse = "1 1"
        Assert.True(cf.Use낙상사고발생보고서)
        Assert.False(cf.Use욕창위험도평가기록지)
    End Sub

    <Fact>
    Public Sub FirstChartItemsPerRoomFallBackToTheSharedItems()
        Dim rec As New BaseListRecord
        rec.초진차트항목.CC = "shared"
        Dim room As New BaseListRecord.FirstChartHangMok With {.CC = "room A"}
        ' 초진차트H returns the shared 초진차트항목 when no room is given or when 초진차트진료실 lacks the room
        ' key, and returns the room's own entry only when the key is found.
        Assert.Equal("shared", rec.초진차트H().CC)
        rec.초진차트진료실 = New Dictionary(Of String, BaseListRecord.FirstChartHangMok) From {{"A", room}}
        Assert.Equal("room A", rec.초진차트H("A").CC)
        Assert.Equal("shared", rec.초진차트H("B").CC)
    End Sub

    <Fact>
    Public Sub OptometryExamKindsDefaultOrStored()
        Dim opto As New BaseListRecord.OptoMetry
        Dim stored As New Dictionary(Of Integer, String)
        opto.검사종류 = stored
        ' With an empty stored dictionary, reading 검사종류 yields defaults keyed by ExamType under
        ' lower-case names; adding to that result leaves the stored dictionary empty, and passing
        ' True returns the stored instance itself.
        Dim defaults = opto.검사종류
        Assert.Equal({"ar", "mr", "cr", "cmr", "or"}, defaults.Values)
        Assert.Equal("cmr", defaults(ExamType.CMR))
        Assert.Equal("or", defaults(ExamType.OR))
        defaults.Add(9, "extra")
        Assert.Empty(stored)
        Assert.Same(stored, opto.검사종류(True))
        opto.forumViewer.id = "user"
        ' forumViewer.Use needs both id and pwd, so id alone reads as off.
        Assert.False(opto.forumViewer.Use)
        opto.forumViewer.pwd = "secret"
        Assert.True(opto.forumViewer.Use)
    End Sub

    <Fact>
    Public Sub WardOrderSequence()
        Dim ward As New BaseListRecord.Ward With {
            .처방순서 = New Dictionary(Of String, BaseListRecord.Ward.신병동처방순서) From {
                {"01", New BaseListRecord.Ward.신병동처방순서 With {.Index = 3}}}}
        ' GetIndex_처방순서 returns the Index of a key found in 처방순서 and -1 for an absent key, while
        ' GetBaseDict_처방순서 lists 22 base entries.
        Assert.Equal(3, ward.GetIndex_처방순서("01"))
        Assert.Equal(-1, ward.GetIndex_처방순서("퇴원약"))
        Dim base = ward.GetBaseDict_처방순서
        Assert.Equal(22, base.Count)
        Assert.Equal("항코드", base("15"))
        Assert.Equal("기타", base("퇴원약"))
    End Sub

    <Fact>
    Public Sub TermSettings()
        Dim term As New BaseListRecord.TermSetting With {.퇴원후기간_일 = -3}
        ' 퇴원후Ymd is today shifted by 퇴원후기간_일 days as yyyyMMdd, so -3 gives three days ago;
        ' 치매검사결과_개월 reads 6 until it is set.
        Assert.Equal(DateTime.Now.AddDays(-3).ToString("yyyyMMdd"), term.퇴원후Ymd)
        Assert.Equal(6, term.치매검사결과_개월)
        term.치매검사결과_개월 = 12
        Assert.Equal(12, term.치매검사결과_개월)
    End Sub

    <Fact>
    Public Sub SocketDaemonComputerIsThisMachineWithCaseIgnored()
        Dim daemon As New BaseListRecord.SocketDaemonStruct
        ' IsDaemonComputer matches Computer against this machine's name, ignoring case; an unset
        ' Computer or a name with a suffix gives False.
        Assert.False(daemon.IsDaemonComputer)
        daemon.Computer = Environment.MachineName.ToUpper
        Assert.True(daemon.IsDaemonComputer)
        daemon.Computer = Environment.MachineName & "-other"
        Assert.False(daemon.IsDaemonComputer)
    End Sub

    <Fact>
    Public Sub RecordResets()
        Dim status As New clsVarSetup.pStatusRecord With {.Auto = 5, .Chart = "C1"}
        ' Initialize empties each record: numbers go to zero, strings to "" and flags to False,
        ' even for fields that were never set, such as Etc3.
        status.Initialize()
        Assert.Equal(0.0, status.Auto)
        Assert.Equal("", status.Chart)
        Assert.Equal("", status.Etc3)
        Dim review As New BaseListRecord.퇴원심사Structure With {.사용 = True, .마감사용 = True}
        review.Initialize()
        Assert.False(review.사용 OrElse review.마감사용)
        Dim bp As New BaseListRecord.고혈압당뇨병Struct With {.사용 = True, .혈압위치1 = 2, .혈압위치2 = 4}
        bp.Initialize()
        Assert.False(bp.사용)
        Assert.Equal(0, bp.혈압위치1 + bp.혈압위치2)
    End Sub
End Class
