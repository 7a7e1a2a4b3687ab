Namespace DicomServer

    ''' <summary>
    ''' Lecture et écriture des éléments DICOM en little endian, VR implicite ou explicite.
    ''' Les étiquettes sont des Integer (groupe &lt;&lt; 16 Or élément).
    ''' </summary>
    Friend Module DicomCodec

        ''' <summary>
        ''' Transfer syntax UIDs accepted during association: a context negotiated with TsExplicite
        ''' has its data sets decoded and encoded with explicit VR, and any other accepted syntax is
        ''' handled as implicit VR.
        ''' </summary>
        Friend Const TsImplicite As String = "1.2.840.10008.1.2"
        Friend Const TsExplicite As String = "1.2.840.10008.1.2.1"
        ''' <summary>
        ''' Text values are converted both ways with this single-byte encoding, so each byte maps to
        ''' one character and value lengths survive a round trip.
        ''' </summary>
        Friend ReadOnly Latin1 As Text.Encoding = Text.Encoding.GetEncoding(28591)

        ' VR explicites dont la longueur tient sur 4 octets
        Private ReadOnly VRLongs As String() = {"OB", "OD", "OF", "OL", "OV", "OW", "SQ", "SV", "UC", "UN", "UR", "UT", "UV"}

        ''' <summary>
        ''' Lit les éléments de data entre pos et fin (niveau courant seulement : une séquence est gardée
        ''' brute). S'arrête après un délimiteur d'item.
        ''' </summary>
        Friend Function LireElements(data As Byte(), ByRef pos As Integer, fin As Integer, expl As Boolean) As Dictionary(Of Integer, Byte())
            Dim d As New Dictionary(Of Integer, Byte())
            While pos + 8 <= fin
                ' Group and element are each a little-endian 16-bit word, e.g. bytes 10 00 20 00
                ' give group &H0010, element &H0020, tag &H00100020, the tag Chercher reads as the
                ' patient code.
                Dim tag As Integer = (CInt(BitConverter.ToUInt16(data, pos)) << 16) Or BitConverter.ToUInt16(data, pos + 2)
                Dim lg As Long, deb As Integer
                ' An item delimitation tag ends the current item, and its 8 header bytes are
                ' consumed so the caller resumes right after it.
                If tag = &HFFFEE00D Then pos += 8 : Exit While
                ' Group FFFE item and delimiter tags keep the 4-byte length layout even in
                ' explicit syntax; only ordinary elements carry a VR.
                If expl AndAlso (tag >> 16 And &HFFFF) <> &HFFFE Then
                    ' Long VRs have 2 reserved bytes after the VR and a 4-byte length at pos+8, so
                    ' the value starts at pos+12; short VRs have a 2-byte length at pos+6 and
                    ' start at pos+8.
                    If VRLongs.Contains(Text.Encoding.ASCII.GetString(data, pos + 4, 2)) Then
                        lg = BitConverter.ToUInt32(data, pos + 8) : deb = pos + 12
                    Else
                        lg = BitConverter.ToUInt16(data, pos + 6) : deb = pos + 8
                    End If
                Else
                    lg = BitConverter.ToUInt32(data, pos + 4) : deb = pos + 8
                End If
                ' Undefined length: LireItems walks the nested items to find where they end, and
                ' the raw bytes are kept as the value so Chercher can parse them again with
                ' LireItems.
                If lg = &HFFFFFFFFL Then
                    ' Longueur indéfinie : le contenu va jusqu'au délimiteur de séquence inclus
                    pos = deb
                    LireItems(data, pos, fin, expl)
                    lg = pos - deb
                Else
                    ' With a defined length, the next element starts right after the value.
                    pos = CInt(deb + lg)
                End If
                ' Each value is copied into its own array, a zero length giving an empty one; a
                ' repeated tag replaces the earlier value.
                Dim v(CInt(lg) - 1) As Byte
                Array.Copy(data, deb, v, 0, v.Length)
                d(tag) = v
            End While
            Return d
        End Function

        ''' <summary>
        ''' Lit les items d'une séquence jusqu'au délimiteur de séquence ou à fin.
        ''' </summary>
        Friend Function LireItems(data As Byte(), ByRef pos As Integer, fin As Integer, expl As Boolean) As List(Of Dictionary(Of Integer, Byte()))
            Dim items As New List(Of Dictionary(Of Integer, Byte()))
            While pos + 8 <= fin
                ' Item and delimiter headers are always a tag plus a 4-byte length whatever the
                ' VR, so the length is read at pos+4 in both syntaxes.
                Dim tag As Integer = (CInt(BitConverter.ToUInt16(data, pos)) << 16) Or BitConverter.ToUInt16(data, pos + 2)
                Dim lg As UInteger = BitConverter.ToUInt32(data, pos + 4)
                pos += 8
                ' pos is already past the sequence delimiter here, which LireElements relies on to
                ' measure the sequence length.
                If tag = &HFFFEE0DD Then Exit While
                ' An undefined-length item is read until its item delimiter, and LireElements
                ' advances pos itself.
                If lg = &HFFFFFFFFUI Then
                    items.Add(LireElements(data, pos, fin, expl))
                Else
                    ' A defined-length item is parsed on a copy of pos bounded by its length, then
                    ' pos jumps to the item end whatever the parse consumed.
                    Dim p As Integer = pos
                    items.Add(LireElements(data, p, CInt(pos + lg), expl))
                    pos = CInt(pos + lg)
                End If
            End While
            Return items
        End Function

        ''' <summary>
        ''' Returns "" for a missing dictionary or tag; trailing padding spaces and null bytes are
        ''' removed, e.g. "CT " gives "CT".
        ''' </summary>
        Friend Function Texte(d As Dictionary(Of Integer, Byte()), tag As Integer) As String
            If d Is Nothing OrElse Not d.ContainsKey(tag) Then Return ""
            Return Latin1.GetString(d(tag)).TrimEnd(" "c, ChrW(0)).Trim()
        End Function

        ''' <summary>
        ''' -1 marks a missing or too short value and can never equal a real 16-bit value (0 to
        ''' 65535), so comparisons such as &lt;&gt; &amp;H101 treat it as absent.
        ''' </summary>
        Friend Function ValeurUS(d As Dictionary(Of Integer, Byte()), tag As Integer) As Integer
            If Not d.ContainsKey(tag) OrElse d(tag).Length < 2 Then Return -1
            Return BitConverter.ToUInt16(d(tag), 0)
        End Function

        ''' <summary>
        ''' The BinaryWriter writes little endian and is only flushed, not disposed, so s stays open
        ''' for the elements that follow.
        ''' </summary>
        Friend Sub EcrireElement(s As IO.Stream, tag As Integer, vr As String, val As Byte(), expl As Boolean)
            Dim w As New IO.BinaryWriter(s)
            w.Write(CUShort(tag >> 16 And &HFFFF)) : w.Write(CUShort(tag And &HFFFF))
            If expl Then
                w.Write(Text.Encoding.ASCII.GetBytes(vr))
                ' Explicit long VRs get 2 zero reserved bytes and a 4-byte length; short VRs use a
                ' 2-byte length, so their value must fit in 65535 bytes for CUShort.
                If VRLongs.Contains(vr) Then w.Write(CUShort(0)) : w.Write(CUInt(val.Length)) Else w.Write(CUShort(val.Length))
            Else
                ' Implicit VR writes no VR, only a 4-byte length.
                w.Write(CUInt(val.Length))
            End If
            w.Write(val)
            w.Flush()
        End Sub

        ' Texte complété à une longueur paire (octet nul pour un UID, espace sinon)
        Friend Sub EcrireTexte(s As IO.Stream, tag As Integer, vr As String, val As String, expl As Boolean)
            ' Keeps the even value length DICOM requires: "CT1" (3 bytes) becomes "CT1 " for most
            ' VRs, or gets a trailing zero byte for UI; Nothing is written as an empty value.
            Dim b As Byte() = Latin1.GetBytes(If(val, ""))
            If b.Length Mod 2 = 1 Then
                ReDim Preserve b(b.Length)
                b(b.Length - 1) = If(vr = "UI", 0, 32)
            End If
            EcrireElement(s, tag, vr, b, expl)
        End Sub

        ''' <summary>
        ''' Always implicit (no VR), as Repondre uses it for command elements, which it always
        ''' encodes implicitly; val must be within 0 to 65535 for CUShort.
        ''' </summary>
        Friend Sub EcrireUS(s As IO.Stream, tag As Integer, val As Integer)
            EcrireElement(s, tag, "US", BitConverter.GetBytes(CUShort(val)), False)
        End Sub

    End Module

End Namespace
