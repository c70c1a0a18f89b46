Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>Writes the Win32 resource file (.res) that holds a compiled page's string resource: one resource of
''' type 0xEBB, name 101, whose bytes are the static text of the page's markup, read at run time by offset and size.
''' The source text holds the pieces in order, each after a line "@@ offset size"; a piece is padded with spaces to
''' its slot at its last line break, so that its first and last lines join the text around them as written. A piece that is longer than its slot, out of place or not ASCII is an error.</summary>
Module Program

    Function Main(ByVal args() As String) As Integer
        Dim data As New List(Of Byte)
        For Each piece As String In Regex.Split(File.ReadAllText(args(0)).Replace(vbCrLf, vbLf), "^@@ ", RegexOptions.Multiline).Skip(1)
            Dim slot() As String = piece.Substring(0, piece.IndexOf(vbLf)).Trim().Split(" "c)
            Dim body As String = piece.Substring(piece.IndexOf(vbLf) + 1)
            If body.EndsWith(vbLf) Then body = body.Substring(0, body.Length - 1)
            body = body.Replace(vbLf, vbCrLf)
            If CInt(slot(0)) <> data.Count OrElse body.Length > CInt(slot(1)) OrElse body.Any(Function(c) AscW(c) > 127) Then
                Console.Error.WriteLine("{0}: error: the piece at {1} ({2} characters) does not fit its slot of {3} at {4}, or is not ASCII",
                                        args(0), slot(0), body.Length, slot(1), data.Count)
                Return 1
            End If
            Dim pad As Integer = body.LastIndexOf(vbCrLf)
            If pad < 0 Then pad = body.Length
            data.AddRange(Encoding.ASCII.GetBytes(body.Insert(pad, New String(" "c, CInt(slot(1)) - body.Length))))
        Next
        Using w As New BinaryWriter(File.Create(args(1)))
            ' An empty first entry, then the resource; each header: sizes, type, name, data version, flags, language, version, characteristics.
            For Each entry As Integer() In {New Integer() {0, 0, 0, 0}, New Integer() {data.Count, &HEBB, 101, &H30}}
                w.Write(entry(0)) : w.Write(32) : w.Write(&HFFFFUS) : w.Write(CUShort(entry(1))) : w.Write(&HFFFFUS) : w.Write(CUShort(entry(2)))
                w.Write(0) : w.Write(CUShort(entry(3))) : w.Write(0US) : w.Write(0) : w.Write(0)
            Next
            w.Write(data.ToArray())
        End Using
        Return 0
    End Function

End Module
