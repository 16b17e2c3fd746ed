Namespace Global.WRDB.Project

    ''' <summary>
    ''' The program's ini file. Sections are kept per project: SetProjectName chooses the project
    ''' whose keys GetKey and SetKey read and write.
    ''' </summary>
    Public Class clsWRDBIniFile

        ''' <summary>
        ''' Each member becomes a section name with its first three letters removed, as SectionName
        ''' does.
        ''' </summary>
        Public Enum enumSection
            iniDataMapping
        End Enum

        Private ReadOnly _FileName As String
        ''' <summary>
        ''' Section names, and through GetSection also keys, are matched without regard to case.
        ''' </summary>
        Private ReadOnly _Sections As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
        Private _ProjectName As String = ""

        Public Sub New(ByVal FileName As String)
            _FileName = FileName
            ' A missing file starts empty, and SetKey creates it on its first write.
            If Not IO.File.Exists(FileName) Then Exit Sub
            Dim section As Dictionary(Of String, String) = Nothing
            For Each line As String In IO.File.ReadAllLines(FileName)
                ' Lines are not trimmed: "[A]" opens section A but " [A]" does not. Lines before
                ' the first header are ignored.
                If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                    section = GetSection(line.Substring(1, line.Length - 2))
                ElseIf section IsNot Nothing AndAlso line.Contains("=") Then
                    ' Splits at the first "=", so "a=b=c" gives key "a" and value "b=c", and "Key
                    ' = v" gives key "Key " with value " v". A repeated key keeps the last value.
                    section(line.Substring(0, line.IndexOf("="))) = line.Substring(line.IndexOf("=") + 1)
                End If
            Next
        End Sub

        Public Sub SetProjectName(ByVal ProjectName As String)
            _ProjectName = ProjectName
        End Sub

        Private Function GetSection(ByVal Name As String) As Dictionary(Of String, String)
            ' Creates the section when it is absent. GetKey on a new project therefore adds an
            ' empty section, which the next SetKey writes out as a bare header.
            If Not _Sections.ContainsKey(Name) Then _Sections.Add(Name, New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase))
            Return _Sections(Name)
        End Function

        Private Function SectionName(ByVal Section As enumSection) As String
            ' "iniDataMapping" becomes "DataMapping". With project "Lake" the name is "Lake -
            ' DataMapping"; before SetProjectName it is " - DataMapping".
            Return _ProjectName & " - " & Section.ToString.Substring(3)
        End Function

        Public Function GetKey(ByVal Section As enumSection, ByVal Key As String, ByVal [Default] As String) As String
            Dim value As String = Nothing
            If GetSection(SectionName(Section)).TryGetValue(Key, value) Then Return value
            Return [Default]
        End Function

        Public Sub SetKey(ByVal Section As enumSection, ByVal Key As String, ByVal Value As String)
            ' Every SetKey rewrites the whole file from _Sections, in the order sections and keys
            ' were first added. Only headers and key=value lines are written, so other lines of
            ' the original file are not kept.
            GetSection(SectionName(Section))(Key) = Value
            Dim sb As New Text.StringBuilder
            For Each kv In _Sections
                sb.AppendLine("[" & kv.Key & "]")
                For Each k In kv.Value
                    sb.AppendLine(k.Key & "=" & k.Value)
                Next
            Next
            IO.File.WriteAllText(_FileName, sb.ToString)
        End Sub

    End Class

End Namespace
