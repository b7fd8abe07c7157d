''' <summary>
''' Checks how SuRec turns its raw setup strings into typed switches and printer settings: the
''' switches are short strings compared against fixed letters or codes, some ignoring case and some
''' not, and printer settings are comma-separated strings read by position. UsePatientBarcodePrint
''' is read from key 31 of section [0002] in a SuClient.ini beside the program each time it is read,
''' so the test rewrites the file between reads. Every other test builds SuRec from property
''' initializers alone.
''' </summary>
Public Class SuRecTests

    <Fact>
    Public Sub PickupBarcodeSwitchIsReadFromSuClientIni()
        Dim ini = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SuClient.ini")
        Dim su As New clsVarSetup.SuRec
        Try
            ' "yes" reads as on, "N" as off, and a deleted file as off.
            File.WriteAllText(ini, "[0002]" & vbCrLf & "31=yes" & vbCrLf)
            Assert.True(su.UsePatientBarcodePrint)
            File.WriteAllText(ini, "[0002]" & vbCrLf & "31=N" & vbCrLf)
            Assert.False(su.UsePatientBarcodePrint)
            File.Delete(ini)
            Assert.False(su.UsePatientBarcodePrint)
        Finally
            File.Delete(ini)
        End Try
    End Sub

    <Fact>
    Public Sub OnOffSwitchesOfTheClinicRecord()
        Dim su As New clsVarSetup.SuRec With {
            .Setup84 = "y", .Setup240 = "Y", .Setup153 = "y", .DrugBogoGubun = "1",
            .YoungsuPrtProg = "y,abc", .Setup70 = "Y", .Setup219 = "21", .Setup206 = "y", .Setup177 = " P "}
        Assert.True(su.UseEngSkName)
        Assert.True(su.UseSign)
        Assert.True(su.UseEMR)
        Assert.True(su.UseJojeBogo)
        Assert.True(su.UseInfectReport)
        Assert.True(su.UseSmsItinT)
        Assert.True(su.IsPickupSend)
    End Sub

    <Fact>
    Public Sub SwitchesFoldCaseOnlyWhereTheyAreMeantToAndReadUnsetAsOff()
        ' Only some switches fold case: Setup153 "y" still turns EMR on, but Setup70 "y" with
        ' Setup219 "2" is off, lower-case "p" in Setup177 is off, and "Yes" in Setup84 does not
        ' count as "y".
        Dim su As New clsVarSetup.SuRec With {.Setup70 = "y", .Setup219 = "2", .Setup153 = "y", .Setup206 = "Y", .Setup177 = "p", .Setup84 = "Yes"}
        Assert.False(su.UseSmsItinT)
        Assert.True(su.UseEMR)
        Assert.False(su.IsPickupSend)
        Assert.False(su.UseEngSkName)
        ' With nothing set, these switches read as off rather than failing on Nothing.
        Dim unset As New clsVarSetup.SuRec
        Assert.False(unset.UseSign)
        Assert.False(unset.UseInfectReport)
        Assert.False(unset.UseJojeBogo)
    End Sub

    <Fact>
    Public Sub PrinterSettingsAreUnpackedFromTheirStrings()
        ' Parts are split on commas, trimmed and read by position, so Setup165 skips its third
        ' part and Setup252 gives use, count and printer. With tangjePrt holding only "N",
        ' TangjePrt_Form and TangjePrt_Printer come from YakukPrt.
        Dim su As New clsVarSetup.SuRec With {
            .YakukPrt = "Y,F1, P1 ,W", .tangjePrt = "N", .JusasilPrt = "N,F2,P2",
            .Setup165 = "Y,F3,x, P3 ,W3", .Setup233 = "Y,F4,x,P4", .Setup225 = "a,b,c,d, BP ,Y",
            .Setup252 = " Y , F5 , 2 , P5 "}
        Assert.Equal("Y", su.YakukPrint_InTrue)
        Assert.Equal("F1", su.YakukPrint_InForm)
        Assert.Equal("P1", su.YakukPrint_Printer)
        Assert.Equal("W", su.YakukPrint_Weibgu)
        Assert.True(su.TangjePrt_Use)
        Assert.Equal("F1", su.TangjePrt_Form)
        Assert.Equal("P1", su.TangjePrt_Printer)
        Assert.Equal("N", su.JusaPrint_InTrue)
        Assert.Equal("P2", su.JusaPrint_Printer)
        Assert.Equal("P3", su.HyPrint_Printer)
        Assert.Equal("W3", su.HyPrint_Weibgu)
        Assert.Equal("P4", su.DrugPrint_Printer)
        Assert.True(su.DisplayBarcodeTime)
        Assert.Equal("BP", su.SuakBarCodePrinter)
        Assert.Equal("Y", su.MedicineCardUse)
        Assert.Equal("2", su.MedicineCardMaesu)
        Assert.Equal("P5", su.MedicineCardPrinter)
    End Sub

    <Fact>
    Public Sub PrinterStringsShortOfPartsGiveNothingAndTangjeUsesItsOwnString()
        ' A missing part gives Nothing for some fields and "" for others, and a Nothing JusasilPrt
        ' leaves JusaPrint_InTrue as "". "Yes" is not taken as on for TangjePrt_Use, while a
        ' tangjePrt with its own parts supplies the form.
        Dim su As New clsVarSetup.SuRec With {.YakukPrt = "Y,F1", .tangjePrt = "Yes,T1,TP", .JusasilPrt = Nothing}
        Assert.Null(su.YakukPrint_Weibgu)
        Assert.Equal("", su.YakukPrint_Printer)
        Assert.Null(su.DrugPrint_Weibgu)
        Assert.Equal("T1", su.TangjePrt_Form)
        Assert.False(su.TangjePrt_Use)
        Assert.Equal("", su.JusaPrint_InTrue)
        Assert.Null(su.JusaPrint_InForm)
    End Sub

    <Fact>
    Public Sub IrLotListAddressFollowsIrTest()
        Dim su As New clsVarSetup.SuRec
        ' ir_test switches Ir_URL_Lot from the live address to the test one, and both end in the
        ' same path.
        Assert.Equal("https://is.kdca.go.kr/iris/ext/web/ocsmng/getLotList.do", su.Ir_URL_Lot)
        su.ir_test = True
        Assert.Equal("http://is.picoit.co.kr/iris/ext/web/ocsmng/getLotList.do", su.Ir_URL_Lot)
    End Sub
End Class
