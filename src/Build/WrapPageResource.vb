Imports System.IO

''' <summary>
''' Build step: wraps the page's static markup (UTF-8, each slice at the offset the page class
''' reads it from) as the Win32 resource that ReadStringResource loads: type 0xEBB, name 101,
''' neutral language. Usage: WrapPageResource.exe source.txt output.res
''' </summary>
Module WrapPageResource

    Sub Main(ByVal args() As String)
        Dim data As Byte() = File.ReadAllBytes(args(0))
        Using writer As New BinaryWriter(File.Create(args(1)))
            ' Every .res file opens with an empty entry; then the one resource.
            WriteEntry(writer, 0, 0, New Byte() {})
            WriteEntry(writer, &HEBB, 101, data)
        End Using
    End Sub

    Private Sub WriteEntry(ByVal writer As BinaryWriter, ByVal type As Integer, ByVal name As Integer, ByVal data As Byte())
        writer.Write(data.Length)
        writer.Write(32)
        writer.Write(CUShort(&HFFFF)) : writer.Write(CUShort(type))
        writer.Write(CUShort(&HFFFF)) : writer.Write(CUShort(name))
        writer.Write(0)
        writer.Write(CUShort(If(data.Length > 0, &H30, 0)))
        writer.Write(CUShort(0))
        writer.Write(0)
        writer.Write(0)
        writer.Write(data)
        writer.Write(New Byte(2) {}, 0, (4 - data.Length Mod 4) Mod 4)
    End Sub

End Module
