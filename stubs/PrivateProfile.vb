' Stand-in for the Windows INI functions GetPrivateProfileString / WritePrivateProfileString (kernel32): reads and writes real INI files.
Imports System.Text

Namespace IniFiles

    Public Module PrivateProfile

        ''' <summary>
        ''' Copies the value of key in section (or defaultValue when either is missing) into result,
        ''' cut to size - 1 characters, and returns the number of characters copied. A missing file
        ''' reads as empty. Section and key names are case-insensitive.
        ''' </summary>
        Public Function GetPrivateProfileString(ByVal section As String, ByVal key As String, ByVal defaultValue As String, ByVal result As StringBuilder, ByVal size As Integer, ByVal fileName As String) As Integer
            Dim value As String = If(defaultValue, "")
            Dim lines As List(Of String) = ReadLines(fileName)
            Dim header As Integer = FindSection(lines, section)
            If header >= 0 Then
                Dim i As Integer = FindKey(lines, header, key)
                If i >= 0 Then value = ValueOf(lines(i))
            End If
            If size <= 0 Then
                value = ""
            ElseIf value.Length > size - 1 Then
                value = value.Substring(0, size - 1)
            End If
            If result IsNot Nothing Then
                result.Length = 0
                result.Append(value)
            End If
            Return value.Length
        End Function

        ''' <summary>
        ''' Adds or replaces key=value in section (the section is added at the end when missing).
        ''' value Nothing deletes the key; key Nothing deletes the whole section. Other lines keep
        ''' their order. Returns False when the file cannot be written (e.g. its folder is missing).
        ''' </summary>
        Public Function WritePrivateProfileString(ByVal section As String, ByVal key As String, ByVal value As String, ByVal fileName As String) As Boolean
            Try
                If section Is Nothing OrElse String.IsNullOrEmpty(fileName) Then Return False
                Dim lines As List(Of String) = ReadLines(fileName)
                Dim header As Integer = FindSection(lines, section)
                If key Is Nothing Then
                    If header < 0 Then Return True
                    lines.RemoveRange(header, SectionEnd(lines, header) - header)
                ElseIf value Is Nothing Then
                    Dim i As Integer = If(header < 0, -1, FindKey(lines, header, key))
                    If i < 0 Then Return True
                    lines.RemoveAt(i)
                ElseIf header < 0 Then
                    lines.Add("[" & section & "]")
                    lines.Add(key & "=" & value)
                Else
                    Dim i As Integer = FindKey(lines, header, key)
                    If i >= 0 Then
                        lines(i) = lines(i).Substring(0, lines(i).IndexOf("="c)).TrimEnd() & "=" & value ' keeps the key as written
                    Else
                        ' After the section's last non-blank line.
                        Dim insertAt As Integer = SectionEnd(lines, header)
                        Do While insertAt - 1 > header AndAlso lines(insertAt - 1).Trim().Length = 0
                            insertAt -= 1
                        Loop
                        lines.Insert(insertAt, key & "=" & value)
                    End If
                End If
                File.WriteAllLines(fileName, lines.ToArray())
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Private Function ReadLines(ByVal fileName As String) As List(Of String)
            Try
                If Not String.IsNullOrEmpty(fileName) AndAlso File.Exists(fileName) Then Return New List(Of String)(File.ReadAllLines(fileName))
            Catch ex As Exception
            End Try
            Return New List(Of String)
        End Function

        ' The name in a "[Name]" line, or Nothing when the line is not a section header.
        Private Function SectionName(ByVal line As String) As String
            Dim trimmed As String = line.Trim()
            Dim close As Integer = trimmed.IndexOf("]"c)
            If trimmed.StartsWith("[") AndAlso close > 0 Then Return trimmed.Substring(1, close - 1).Trim()
            Return Nothing
        End Function

        Private Function FindSection(ByVal lines As List(Of String), ByVal section As String) As Integer
            If section Is Nothing Then Return -1
            For i As Integer = 0 To lines.Count - 1
                If String.Equals(SectionName(lines(i)), section.Trim(), StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        ' The index of the next section header after header, or the line count.
        Private Function SectionEnd(ByVal lines As List(Of String), ByVal header As Integer) As Integer
            Dim i As Integer = header + 1
            Do While i < lines.Count AndAlso SectionName(lines(i)) Is Nothing
                i += 1
            Loop
            Return i
        End Function

        Private Function FindKey(ByVal lines As List(Of String), ByVal header As Integer, ByVal key As String) As Integer
            If key Is Nothing Then Return -1
            For i As Integer = header + 1 To SectionEnd(lines, header) - 1
                Dim trimmed As String = lines(i).Trim()
                Dim eq As Integer = trimmed.IndexOf("="c)
                If eq >= 0 AndAlso Not trimmed.StartsWith(";") AndAlso String.Equals(trimmed.Substring(0, eq).Trim(), key.Trim(), StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        ' The text after "=", trimmed, without one pair of surrounding quotes.
        Private Function ValueOf(ByVal line As String) As String
            Dim value As String = line.Substring(line.IndexOf("="c) + 1).Trim()
            If value.Length >= 2 AndAlso (value(0) = """"c OrElse value(0) = "'"c) AndAlso value(value.Length - 1) = value(0) Then value = value.Substring(1, value.Length - 2)
            Return value
        End Function

    End Module

End Namespace
