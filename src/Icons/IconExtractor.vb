Imports System.IO
Namespace ValleDor.Icons
    ' Reads the icons of an .exe or .dll in managed code, from the resource section of the PE
    ' file: each RT_GROUP_ICON (14) lists its images, which are RT_ICON (3) resources. A file
    ' that is no PE, or has no icons, gives no icon.
    Public Class IconExtractor
        Private Const RT_ICON As Integer = 3
        Private Const RT_GROUP_ICON As Integer = 14

        Private Dati As Byte()
        Private Sezioni As New List(Of Integer())
        ' The data (offset, size) of each icon group in directory order, and of each image by ID.
        Private Gruppi As New List(Of Integer())
        Private Immagini As New Dictionary(Of Integer, Integer())

        Public Sub New(ByVal FileName As String)
            Try
                Dati = File.ReadAllBytes(FileName)
                If BitConverter.ToUInt16(Dati, 0) <> &H5A4D Then Exit Sub
                Dim Pe As Integer = BitConverter.ToInt32(Dati, &H3C)
                If BitConverter.ToInt32(Dati, Pe) <> &H4550 Then Exit Sub
                Dim NumeroSezioni As Integer = BitConverter.ToUInt16(Dati, Pe + 6)
                Dim Opzionale As Integer = Pe + 24
                Dim Tabella As Integer = Opzionale + BitConverter.ToUInt16(Dati, Pe + 20)
                ' The data directories start at 96 in a PE32 optional header, at 112 in PE32+;
                ' the resource table is the third.
                Dim Directory As Integer = Opzionale + If(BitConverter.ToUInt16(Dati, Opzionale) = &H20B, 112, 96)
                Dim RisorseRva As Integer = BitConverter.ToInt32(Dati, Directory + 16)
                For index = 0 To NumeroSezioni - 1
                    Dim s As Integer = Tabella + index * 40
                    Sezioni.Add({BitConverter.ToInt32(Dati, s + 12), Math.Max(BitConverter.ToInt32(Dati, s + 8), BitConverter.ToInt32(Dati, s + 16)), BitConverter.ToInt32(Dati, s + 20)})
                Next
                If RisorseRva = 0 Then Exit Sub
                Dim Radice As Integer = Posizione(RisorseRva)
                For Each Tipo In Voci(Radice)
                    If Tipo(0) = RT_GROUP_ICON Or Tipo(0) = RT_ICON Then
                        For Each Risorsa In Voci(Radice + Tipo(1))
                            ' The first language of each resource.
                            Dim Lingua As Integer() = Voci(Radice + Risorsa(1))(0)
                            Dim Voce As Integer = Radice + Lingua(1)
                            Dim Dato As Integer() = {Posizione(BitConverter.ToInt32(Dati, Voce)), BitConverter.ToInt32(Dati, Voce + 4)}
                            If Tipo(0) = RT_GROUP_ICON Then
                                Gruppi.Add(Dato)
                            Else
                                Immagini(Risorsa(0)) = Dato
                            End If
                        Next
                    End If
                Next
            Catch
                Gruppi.Clear()
            End Try
        End Sub

        ' The file offset of a relative virtual address.
        Private Function Posizione(ByVal Rva As Integer) As Integer
            For Each s In Sezioni
                If Rva >= s(0) And Rva < s(0) + s(1) Then Return Rva - s(0) + s(2)
            Next
            Throw New InvalidDataException
        End Function

        ' The entries of the resource directory at that offset: (ID, or -1 for a name; offset of
        ' the subdirectory or data entry from the start of the resource section).
        Private Function Voci(ByVal Cartella As Integer) As List(Of Integer())
            Dim Elenco As New List(Of Integer())
            Dim Numero As Integer = BitConverter.ToUInt16(Dati, Cartella + 12) + BitConverter.ToUInt16(Dati, Cartella + 14)
            For index = 0 To Numero - 1
                Dim Voce As Integer = Cartella + 16 + index * 8
                Dim Nome As Integer = BitConverter.ToInt32(Dati, Voce)
                Elenco.Add({If(Nome < 0, -1, Nome), BitConverter.ToInt32(Dati, Voce + 4) And &H7FFFFFFF})
            Next
            Return Elenco
        End Function

        ' The icon group at that index as an Icon holding all its images, built as an .ico in
        ' memory: ICONDIR, one 16-byte entry per image, then the images.
        Public Function GetIcon(ByVal Index As Integer) As Icon
            If Index < 0 Or Index >= Gruppi.Count Then Return Nothing
            Try
                Dim Gruppo As Integer = Gruppi(Index)(0)
                Dim Numero As Integer = BitConverter.ToUInt16(Dati, Gruppo + 4)
                Dim Ico As New MemoryStream
                Dim w As New BinaryWriter(Ico)
                w.Write(Dati, Gruppo, 6)
                Dim Scostamento As Integer = 6 + Numero * 16
                For index = 0 To Numero - 1
                    ' A group entry is the .ico entry with a 2-byte image ID in place of the
                    ' 4-byte offset.
                    Dim Voce As Integer = Gruppo + 6 + index * 14
                    w.Write(Dati, Voce, 12)
                    w.Write(Scostamento)
                    Scostamento += Immagini(BitConverter.ToUInt16(Dati, Voce + 12))(1)
                Next
                For index = 0 To Numero - 1
                    Dim Immagine As Integer() = Immagini(BitConverter.ToUInt16(Dati, Gruppo + 6 + index * 14 + 12))
                    w.Write(Dati, Immagine(0), Immagine(1))
                Next
                Ico.Position = 0
                Return New Icon(Ico)
            Catch
                Return Nothing
            End Try
        End Function

        ' Each image of the icon as an Icon of its own, from the icon's .ico bytes; an image that
        ' can't be loaded is left out.
        Public Shared Function SplitIcon(ByVal Icona As Icon) As Icon()
            Dim Elenco As New List(Of Icon)
            If Icona Is Nothing Then Return Elenco.ToArray
            Dim Ico As New MemoryStream
            Icona.Save(Ico)
            Dim b As Byte() = Ico.ToArray
            For index = 0 To BitConverter.ToUInt16(b, 4) - 1
                Try
                    Dim Voce As Integer = 6 + index * 16
                    Dim Dimensione As Integer = BitConverter.ToInt32(b, Voce + 8)
                    Dim Singola As New MemoryStream
                    Dim w As New BinaryWriter(Singola)
                    w.Write(CShort(0))
                    w.Write(CShort(1))
                    w.Write(CShort(1))
                    w.Write(b, Voce, 12)
                    w.Write(22)
                    w.Write(b, BitConverter.ToInt32(b, Voce + 12), Dimensione)
                    Singola.Position = 0
                    Elenco.Add(New Icon(Singola))
                Catch
                End Try
            Next
            Return Elenco.ToArray
        End Function
    End Class
End Namespace
