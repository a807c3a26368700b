''' <summary>
''' Turns the compiled page's string resource, a text file, into the .res file that the build embeds:
''' StringResource TEXT RES. The host reads it as the Win32 resource of type 3771 and id 101.
''' </summary>
Module Program

    Sub Main(ByVal Args As String())
        Dim Text As Byte() = IO.File.ReadAllBytes(Args(0))
        Using Writer As New IO.BinaryWriter(IO.File.Create(Args(1)))
            WriteHeader(Writer, 0, 0, 0)
            WriteHeader(Writer, Text.Length, &HEBB, 101)
            Writer.Write(Text)
        End Using
    End Sub

    ''' <summary>One entry's 32-byte header: its data size, type and name, then the fixed fields.</summary>
    Private Sub WriteHeader(ByVal Writer As IO.BinaryWriter, ByVal DataSize As Integer, ByVal Type As UShort, ByVal Name As UShort)
        Writer.Write(DataSize)
        Writer.Write(32)
        Writer.Write(&HFFFFUS)
        Writer.Write(Type)
        Writer.Write(&HFFFFUS)
        Writer.Write(Name)
        Writer.Write(0)
        Writer.Write(&H30US)
        Writer.Write(0US)
        Writer.Write(0)
        Writer.Write(0)
    End Sub

End Module
