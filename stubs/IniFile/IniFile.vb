' Stand-in for the INI file class that 001's installer, 003, 004 and 005 use and no file of the
' tree defines: only the members those callers use. The parsing is done by the ini-parser-netstandard package.
Namespace IniFile

    Public Class IniFile
        Private ReadOnly data As IniParser.Model.IniData

        Public Sub New(ByVal path As String, ByVal create As Boolean)
            Dim parser As New IniParser.Parser.IniDataParser()
            parser.Configuration.AllowDuplicateKeys = True
            parser.Configuration.OverrideDuplicateKeys = True
            parser.Configuration.SkipInvalidLines = True
            If File.Exists(path) Then
                data = parser.Parse(File.ReadAllText(path))
            Else
                data = New IniParser.Model.IniData()
            End If
        End Sub

        ' The section's keys in file order, each with Name and Value; empty when the section is missing.
        Public Function GetKeys(ByVal section As String) As ArrayList
            Dim keys As New ArrayList()
            If data.Sections.ContainsSection(section) Then
                For Each k As IniParser.Model.KeyData In data.Sections(section)
                    keys.Add(New IniKey With {.Name = k.KeyName, .Value = k.Value})
                Next
            End If
            Return keys
        End Function

        Public Sub SaveValue(ByVal key As String, ByVal section As String, ByVal value As String)
            If Not data.Sections.ContainsSection(section) Then data.Sections.AddSection(section)
            data.Sections(section)(key) = value
        End Sub

        Public Sub Save(ByVal path As String)
            File.WriteAllText(path, data.ToString())
        End Sub
    End Class

    Public Class IniKey
        Public Property Name As String
        Public Property Value As String
    End Class

End Namespace
