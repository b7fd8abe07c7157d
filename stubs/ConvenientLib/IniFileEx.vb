' Stand-in for ConvenientLib's IniFileEx (ConvenientLib.Common.IniFiles), an outside library that no
' registry serves. It holds only the members cspVarSetup calls and hands the reading of the real file
' on to Microsoft.Extensions.Configuration.Ini.
Namespace Common.IniFiles

    Public Class IniFileEx

        Private ReadOnly _path As String

        Public Sub New(path As String)
            _path = path
        End Sub

        ''' <summary>
        ''' Reads the file anew on each call. A missing file, section or key gives Nothing.
        ''' </summary>
        Public Function Read(section As String, key As String) As String
            Return New ConfigurationBuilder().AddIniFile(_path, optional:=True).Build()(section & ":" & key)
        End Function
    End Class
End Namespace
