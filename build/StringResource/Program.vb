Imports System.IO

''' <summary>
''' Writes a page's static text as the Win32 string resource that ASP.NET's compiled page reads:
''' a .res file holding type 0xEBB, name 101. Arguments: the text file, the .res file.
''' </summary>
Module Program
    Sub Main(ByVal args As String())
        Dim data As Byte() = File.ReadAllBytes(args(0))
        Using writer As New BinaryWriter(File.Create(args(1)))
            WriteEntry(writer, &HFFFF, &HFFFF, 0, New Byte() {})
            WriteEntry(writer, &HEBBFFFF, &H65FFFF, &H30S, data)
        End Using
    End Sub

    ''' <summary>
    ''' One RESOURCEHEADER (type and name as ordinals, language neutral) and its data, padded to four bytes.
    ''' </summary>
    Private Sub WriteEntry(ByVal writer As BinaryWriter, ByVal type As Integer, ByVal name As Integer, ByVal memoryFlags As Short, ByVal data As Byte())
        writer.Write(data.Length)
        writer.Write(32)
        writer.Write(type)
        writer.Write(name)
        writer.Write(0)
        writer.Write(memoryFlags)
        writer.Write(0S)
        writer.Write(0L)
        writer.Write(data)
        writer.Write(New Byte((4 - data.Length Mod 4) Mod 4 - 1) {})
    End Sub
End Module
