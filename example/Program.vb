' A short caller of cspVarSetup: the pickup-barcode switch from the SuClient.ini beside the program,
' and the pharmacy print-settings string given as the first argument.
Module Program

    Sub Main(args As String())
        Dim su As New cspVarSetup.clsVarSetup.SuRec With {.YakukPrt = If(args.Length > 0, args(0), "")}
        Console.WriteLine("UsePatientBarcodePrint: " & su.UsePatientBarcodePrint)
        Console.WriteLine("YakukPrint_InTrue: " & su.YakukPrint_InTrue)
        Console.WriteLine("YakukPrint_InForm: " & su.YakukPrint_InForm)
        Console.WriteLine("YakukPrint_Printer: " & su.YakukPrint_Printer)
        Console.WriteLine("YakukPrint_Weibgu: " & su.YakukPrint_Weibgu)
    End Sub
End Module
