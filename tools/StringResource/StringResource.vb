Imports System.IO

' Writes a markup file into a Win32 .res file as the string resource that a precompiled page reads
' (type 0xEBB, id 101), so that the page's (offset, size) pairs point into that file's bytes.
Public Class StringResource

    Public Shared Sub Main(ByVal args() As String)
        Dim markup() As Byte = File.ReadAllBytes(args(0))
        Using writer As New BinaryWriter(File.Create(args(1)))
            ' A .res file starts with an empty entry.
            WriteHeader(writer, 0, 0, 0, 0)
            WriteHeader(writer, markup.Length, &HEBB, 101, &H30)
            writer.Write(markup)
        End Using
    End Sub

    Private Shared Sub WriteHeader(ByVal writer As BinaryWriter, ByVal dataSize As Integer, ByVal type As UShort, ByVal name As UShort, ByVal memoryFlags As UShort)
        writer.Write(dataSize)
        writer.Write(32)
        writer.Write(&HFFFFUS)
        writer.Write(type)
        writer.Write(&HFFFFUS)
        writer.Write(name)
        writer.Write(0)
        writer.Write(memoryFlags)
        writer.Write(0US)
        writer.Write(0)
        writer.Write(0)
    End Sub
End Class
