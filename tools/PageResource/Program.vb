Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Writes the .res file whose string resource (type 0xEBB, name 101) the precompiled page class reads its
''' literal markup from. Arguments: the page class, the markup text, the .res file to write. The markup text
''' holds one part for each (offset, size) that the page class reads, in offset order, the parts split by lines
''' that hold only the server comment "next"; each part is padded with spaces to its size.
''' </summary>
Module Program
    Function Main(args As String()) As Integer
        Dim segments = Regex.Matches(File.ReadAllText(args(0)), "(?:CreateResourceBasedLiteralControl\(|WriteUTF8ResourceString\(__w, )(\d+), (\d+)")
        Dim parts = Regex.Split(File.ReadAllText(args(1)), "\r?\n<%-- next --%>\r?\n")
        If parts.Length <> segments.Count Then
            Console.Error.WriteLine("{0}: error: {1} parts; the page class reads {2}", args(1), parts.Length, segments.Count)
            Return 1
        End If
        Dim data As New MemoryStream()
        For i As Integer = 0 To parts.Length - 1
            Dim offset As Integer = Integer.Parse(segments(i).Groups(1).Value)
            Dim size As Integer = Integer.Parse(segments(i).Groups(2).Value)
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(parts(i))
            If data.Length <> offset OrElse bytes.Length > size Then
                Console.Error.WriteLine("{0}: error: part {1} is {2} bytes at {3}; the page class reads {4} bytes at {5}", args(1), i + 1, bytes.Length, data.Length, size, offset)
                Return 1
            End If
            data.Write(bytes, 0, bytes.Length)
            data.Write(Encoding.ASCII.GetBytes(New String(" "c, size - bytes.Length)))
        Next
        Using w As New BinaryWriter(File.Create(args(2)))
            ' An empty entry, then the resource: each entry is a header, then its data padded to 4 bytes.
            WriteHeader(w, 0, 0, 0, 0)
            WriteHeader(w, CInt(data.Length), &HEBBS, 101, &H30S)
            w.Write(data.ToArray())
            w.Write(New Byte((4 - CInt(data.Length) Mod 4) Mod 4 - 1) {})
        End Using
        Return 0
    End Function

    ' Data size, header size, type and name each as 0xFFFF + id, data version, memory flags, language, version, characteristics.
    Sub WriteHeader(w As BinaryWriter, dataSize As Integer, type As Short, name As Short, flags As Short)
        w.Write(dataSize) : w.Write(32) : w.Write(&HFFFFS) : w.Write(type) : w.Write(&HFFFFS) : w.Write(name)
        w.Write(0) : w.Write(flags) : w.Write(0S) : w.Write(0) : w.Write(0)
    End Sub
End Module
