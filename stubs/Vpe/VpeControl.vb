' Stand-in for the VPE report engine (IDEALSoftware.VpeProfessional.VpeControl): keeps the document in cm,
' paints the first page on Preview, writes a small PDF (Helvetica, WinAnsi) on WriteDoc; no printer here.
Namespace IDEALSoftware.VpeProfessional

    ' Enums sit in a module: F2, F3 and F5 import the namespace and VpeControl, whose properties bear the same names.
    Public Module VpeKonstanten
        Public Enum TextAlignment
            Left = 0
            Right = 1
            Center = 2
        End Enum
        Public Enum PageFormat
            A4
        End Enum
        Public Enum PageOrientation
            Portrait
            Landscape
        End Enum
        Public Enum GUITheme
            Whidbey
        End Enum
        Public Enum PrintOptions
            NoAutoPageDims
        End Enum
        Public Enum ScaleMode
            FullPage
            PageWidth
        End Enum
        Public Enum GridMode
            InForeground
        End Enum
        Public Enum PreviewCtrl
            JumpTop
        End Enum
        Public Enum RulersMeasure
            Centimeter
        End Enum
    End Module

    Public Class VpeControl
        Inherits Control

        Public Const VFREE As Double = -1000000.0

        Private Class Objekt
            Public Art As Char ' T = Text (auch QR-Platzhalter), L = Linie, B = Bild
            Public X1, Y1, X2, Y2, Groesse, Stift As Double
            Public Zeilen As List(Of String)
            Public Schrift As String
            Public Fett, Kursiv, Unterstrichen, Rahmen As Boolean
            Public Ausrichtung As TextAlignment
            Public Farbe, StiftFarbe As Color
            Public Bild As Image
        End Class

        ' Helvetica-Zeichenbreiten (1/1000 em) für ASCII 32..126, normal und fett
        Private Shared ReadOnly BreitenNormal As Integer() = Array.ConvertAll("278,278,355,556,556,889,667,222,333,333,389,584,278,333,278,278,556,556,556,556,556,556,556,556,556,556,278,278,584,584,584,556,1015,667,667,722,722,667,611,778,722,278,500,667,556,833,722,778,667,778,722,667,611,722,667,944,667,667,611,278,278,278,333,556,222,556,556,500,556,556,278,556,556,222,222,500,222,833,556,556,556,556,333,500,278,556,500,722,500,500,500,334,260,334,333".Split(","c), AddressOf Integer.Parse)
        Private Shared ReadOnly BreitenFett As Integer() = Array.ConvertAll("278,333,474,556,556,889,722,278,333,333,389,584,278,333,278,278,556,556,556,556,556,556,556,556,556,556,333,333,584,584,584,611,975,722,722,722,722,667,611,778,722,278,556,722,611,833,722,778,667,778,722,667,611,722,667,944,667,667,611,333,278,333,333,556,278,556,611,556,611,556,333,611,611,278,278,556,278,889,611,611,611,611,389,556,333,611,556,778,556,556,500,389,280,389,333".Split(","c), AddressOf Integer.Parse)

        Private Seiten As List(Of List(Of Objekt))
        Private Vorschau As Boolean
        Private Schrift As String = "Arial"
        Private Groesse As Double = 10
        Private Seitenlage As PageOrientation

        ''' <summary>
        ''' These view, toolbar and device settings are only stored and change nothing in this stub,
        ''' unlike VPE, where they shape the preview window and printing.
        ''' </summary>
        Public Property ToolBar As Boolean
        Public Property tbScale As Boolean
        Public Property tbGrid As Boolean
        Public Property tbAbout As Boolean
        Public Property tbClose As Boolean
        Public Property tbHelp As Boolean
        Public Property tbMail As Boolean
        Public Property tbNavigate As Boolean
        Public Property tbOpen As Boolean
        Public Property tbPrint As Boolean
        Public Property tbPrintSetup As Boolean
        Public Property tbSave As Boolean
        Public Property Rulers As Boolean
        Public Property ExternalWindow As Boolean
        Public Property DocFileReadOnly As Boolean
        Public Property EnableHelpRouting As Boolean
        Public Property EnablePrintSetupDialog As Boolean
        Public Property GridVisible As Boolean
        Public Property PageScroller As Boolean
        Public Property PageScrollerTracking As Boolean
        Public Property PaperView As Boolean
        Public Property StatusBar As Boolean
        Public Property StatusSegment As Boolean
        Public Property BorderStyle As BorderStyle
        Public Property DevPaperFormat As PageFormat
        Public Property DevPaperWidth As Double
        Public Property DevPaperHeight As Double
        Public Property StatusText As String
        Public Property GUITheme As GUITheme
        Public Property PrintOptions As PrintOptions
        Public Property Device As String
        Public Property GridMode As GridMode
        Public Property PreviewCtrl As PreviewCtrl
        Public Property RulersMeasure As RulersMeasure
        Public Property SwapFileName As String
        Public Property PageWidth As Double = 21
        Public Property PageHeight As Double = 29.7
        Public Property PenSize As Double
        Public Property PenColor As Color = Color.Black
        Public Property TextColor As Color = Color.Black
        Public Property TextBold As Boolean
        Public Property TextItalic As Boolean
        Public Property TextUnderline As Boolean
        Public Property TextAlignment As TextAlignment
        Public ReadOnly Property nHeight As Double

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Property ScaleMode As ScaleMode
            Get
                Return mScaleMode
            End Get
            Set(value As ScaleMode)
                mScaleMode = value
                Invalidate()
            End Set
        End Property
        Private mScaleMode As ScaleMode

        ''' <summary>
        ''' Reading always gives A4, and setting ignores the value and resets the size to A4 in the
        ''' current orientation, unlike VPE, which takes the chosen format.
        ''' </summary>
        Public Property PageFormat As PageFormat
            Get
                Return VpeKonstanten.PageFormat.A4
            End Get
            Set(value As PageFormat)
                A4()
            End Set
        End Property

        Public Property PageOrientation As PageOrientation
            Get
                Return Seitenlage
            End Get
            Set(value As PageOrientation)
                Seitenlage = value
                A4()
            End Set
        End Property

        Private Sub A4()
            PageWidth = If(Seitenlage = VpeKonstanten.PageOrientation.Landscape, 29.7, 21)
            PageHeight = If(Seitenlage = VpeKonstanten.PageOrientation.Landscape, 21, 29.7)
        End Sub

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return Seiten IsNot Nothing
            End Get
        End Property

        Public Sub OpenDoc()
            Seiten = New List(Of List(Of Objekt)) From {New List(Of Objekt)}
            Vorschau = False
            _nHeight = 0
            Seitenlage = VpeKonstanten.PageOrientation.Portrait
            A4()
            Invalidate()
        End Sub

        Public Sub CloseDoc()
            Seiten = Nothing
            Vorschau = False
            Invalidate()
        End Sub

        Public Sub PageBreak()
            If Seiten Is Nothing Then OpenDoc()
            Seiten.Add(New List(Of Objekt))
        End Sub

        ''' <summary>
        ''' Only the first page is painted, inside this control, whatever ExternalWindow says,
        ''' unlike VPE, whose preview lets the user move through every page.
        ''' </summary>
        Public Sub Preview()
            Vorschau = True
            Invalidate()
        End Sub

        ''' <summary>
        ''' PerformAutoScale, SetPreviewPosition and SetPrintOffset have empty bodies in this stub;
        ''' in VPE they rescale the preview, move the preview position and shift the printed output.
        ''' </summary>
        Public Sub PerformAutoScale()
        End Sub

        Public Sub SetPreviewPosition(x As Integer, y As Integer)
        End Sub

        Public Sub SetPrintOffset(x As Double, y As Double)
        End Sub

        Public Sub SetFont(name As String, size As Double)
            Schrift = name
            Groesse = size
        End Sub

        ' Kein Drucker vorhanden
        Public Function PrintDoc(dialog As Boolean) As Boolean
            ' Nothing is printed and no dialog appears, whatever the argument, unlike VPE, which
            ' sends the document to a printer.
            Return False
        End Function

        Private Sub Hinzu(o As Objekt)
            If Seiten Is Nothing Then OpenDoc()
            Seiten(Seiten.Count - 1).Add(o)
            _nHeight = o.Y2 - o.Y1
        End Sub

        Private Function Neu(art As Char, x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Objekt
            Return New Objekt With {.Art = art, .X1 = x1, .Y1 = y1, .X2 = x2, .Y2 = y2, .Stift = PenSize, .StiftFarbe = PenColor,
                .Schrift = Schrift, .Groesse = Groesse, .Fett = TextBold, .Kursiv = TextItalic, .Unterstrichen = TextUnderline,
                .Ausrichtung = TextAlignment, .Farbe = TextColor, .Rahmen = PenSize > 0, .Zeilen = New List(Of String)}
        End Function

        Private Shared Function Breite(s As String, groesse As Double, fett As Boolean) As Double
            Dim summe = 0
            For Each c In s
                Dim b = c.ToString.Normalize(System.Text.NormalizationForm.FormD)(0)
                summe += If(b >= " "c AndAlso b <= "~"c, If(fett, BreitenFett, BreitenNormal)(AscW(b) - 32), 556)
            Next
            Return summe / 1000 * groesse / 72 * 2.54
        End Function

        Private Shared Function Zeilenhoehe(groesse As Double) As Double
            Return groesse * 1.15 / 72 * 2.54
        End Function

        ''' <summary>
        ''' Lines break only at spaces and newlines, and their widths are measured with Helvetica
        ''' metrics whatever font is set, so wrapping and the resulting height can differ from VPE,
        ''' which measures the font actually chosen.
        ''' </summary>
        Public Sub WriteBox(x1 As Double, y1 As Double, x2 As Double, y2 As Double, text As String)
            Dim o = Neu("T"c, x1, y1, x2, y2)
            For Each absatz In If(text, "").Replace("[[", "[").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(CChar(vbLf))
                Dim zeile = ""
                For Each wort In absatz.Split(" "c)
                    Dim probe = If(zeile = "", wort, zeile & " " & wort)
                    If x2 <> VFREE AndAlso zeile <> "" AndAlso Breite(probe, Groesse, TextBold) > x2 - x1 Then
                        o.Zeilen.Add(zeile)
                        zeile = wort
                    Else
                        zeile = probe
                    End If
                Next
                o.Zeilen.Add(zeile)
            Next
            If x2 = VFREE Then o.X2 = x1 + o.Zeilen.Max(Function(z) Breite(z, Groesse, TextBold))
            If y2 = VFREE Then o.Y2 = y1 + o.Zeilen.Count * Zeilenhoehe(Groesse)
            Hinzu(o)
        End Sub

        ' Platzhalter: Rahmen mit den Daten in kleiner Schrift
        Public Sub QRCode(x1 As Double, y1 As Double, x2 As Double, y2 As Double, data As String)
            ' Unlike VPE, which draws a scannable QR symbol, this stub writes the raw data as 4 pt
            ' text cut at the box width and silently drops whatever does not fit in the box
            ' height.
            Dim o = Neu("T"c, x1, y1, x2, y2)
            o.Rahmen = True
            o.Stift = 0.01
            o.Groesse = 4
            o.Fett = False
            o.Unterstrichen = False
            o.Ausrichtung = VpeKonstanten.TextAlignment.Left
            Dim rest = If(data, "")
            While rest <> "" AndAlso (o.Zeilen.Count + 1) * Zeilenhoehe(4) <= y2 - y1
                Dim n = 1
                While n < rest.Length AndAlso Breite(rest.Substring(0, n + 1), 4, False) < x2 - x1
                    n += 1
                End While
                o.Zeilen.Add(rest.Substring(0, n))
                rest = rest.Substring(n)
            End While
            Hinzu(o)
        End Sub

        Public Sub Line(x1 As Double, y1 As Double, x2 As Double, y2 As Double)
            Dim o = Neu("L"c, x1, y1, x2, y2)
            o.Stift = Math.Max(PenSize, 0.01)
            Hinzu(o)
        End Sub

        Public Sub Picture(x1 As Double, y1 As Double, x2 As Double, y2 As Double, file As String)
            Dim o = Neu("B"c, x1, y1, x2, y2)
            Try
                o.Bild = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(file)))
                If y2 = VFREE Then o.Y2 = y1 + (x2 - x1) * o.Bild.Height / o.Bild.Width
            Catch ex As Exception
                o.Bild = Nothing
                If y2 = VFREE Then o.Y2 = y1
            End Try
            Hinzu(o)
        End Sub

        ' Linker Rand einer Textzeile nach Ausrichtung
        Private Shared Function ZeileX(o As Objekt, zeile As String) As Double
            Dim w = Breite(zeile, o.Groesse, o.Fett)
            Select Case o.Ausrichtung
                Case VpeKonstanten.TextAlignment.Right : Return o.X2 - w
                Case VpeKonstanten.TextAlignment.Center : Return (o.X1 + o.X2 - w) / 2
                Case Else : Return o.X1
            End Select
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.Clear(Color.Gray)
            If Seiten Is Nothing OrElse Not Vorschau Then Return
            Dim s = CSng((Width - 20) / PageWidth)
            If ScaleMode = VpeKonstanten.ScaleMode.FullPage Then s = CSng(Math.Min(s, (Height - 20) / PageHeight))
            If s <= 0 Then Return
            Dim P = Function(cm As Double) CSng(10 + cm * s)
            g.FillRectangle(Brushes.White, 10, 10, CSng(PageWidth * s), CSng(PageHeight * s))
            For Each o In Seiten(0)
                Using stift As New Pen(o.StiftFarbe, Math.Max(1, CSng(o.Stift * s)))
                    Select Case o.Art
                        Case "L"c
                            g.DrawLine(stift, P(o.X1), P(o.Y1), P(o.X2), P(o.Y2))
                        Case "B"c
                            If o.Bild IsNot Nothing Then g.DrawImage(o.Bild, P(o.X1), P(o.Y1), CSng((o.X2 - o.X1) * s), CSng((o.Y2 - o.Y1) * s))
                        Case Else
                            If o.Rahmen Then g.DrawRectangle(stift, P(o.X1), P(o.Y1), CSng((o.X2 - o.X1) * s), CSng((o.Y2 - o.Y1) * s))
                            Dim stil = CType(If(o.Fett, 1, 0) Or If(o.Kursiv, 2, 0) Or If(o.Unterstrichen, 4, 0), FontStyle)
                            Using f As New Font(o.Schrift, Math.Max(1, CSng(o.Groesse / 72 * 2.54 * s)), stil, GraphicsUnit.Pixel), b As New SolidBrush(o.Farbe)
                                For i = 0 To o.Zeilen.Count - 1
                                    g.DrawString(o.Zeilen(i), f, b, P(ZeileX(o, o.Zeilen(i))), P(o.Y1 + i * Zeilenhoehe(o.Groesse)), StringFormat.GenericTypographic)
                                Next
                            End Using
                    End Select
                End Using
            Next
        End Sub

        ' Schreibt das Dokument als PDF, gleich welche Endung der Pfad hat
        Public Function WriteDoc(path As String) As Boolean
            ' The PDF always uses the four standard Helvetica faces, so a font name given to
            ' SetFont changes only the on-screen preview, unlike VPE, which renders the fonts that
            ' were set.
            If Seiten Is Nothing Then Return False
            Dim inv = Globalization.CultureInfo.InvariantCulture
            Dim N = Function(d As Double) d.ToString("0.###", inv)
            Dim k = 72 / 2.54
            Dim hoehe = PageHeight * k
            Dim ansi = System.Text.Encoding.GetEncoding(1252)
            Dim objekte As New List(Of Byte()) From {Nothing, Nothing}
            Dim Neues = Function(inhalt As String, daten As Byte()) As Integer
                            Dim kopf = ansi.GetBytes(inhalt)
                            objekte.Add(If(daten Is Nothing, kopf, kopf.Concat(daten).Concat(ansi.GetBytes(vbLf & "endstream")).ToArray))
                            Return objekte.Count
                        End Function
            Dim Strom = Function(daten As Byte()) Neues("<< /Length " & daten.Length & " >>" & vbLf & "stream" & vbLf, daten)
            For Each schriftname In {"Helvetica", "Helvetica-Bold", "Helvetica-Oblique", "Helvetica-BoldOblique"}
                Neues("<< /Type /Font /Subtype /Type1 /BaseFont /" & schriftname & " /Encoding /WinAnsiEncoding >>", Nothing)
            Next
            Dim Farbe = Function(c As Color) N(c.R / 255) & " " & N(c.G / 255) & " " & N(c.B / 255)
            Dim kinder As New List(Of String)
            For Each blatt In Seiten
                Dim sb As New System.Text.StringBuilder
                Dim bilder = ""
                For Each o In blatt
                    Select Case o.Art
                        Case "L"c
                            sb.AppendLine(N(o.Stift * k) & " w " & Farbe(o.StiftFarbe) & " RG " & N(o.X1 * k) & " " & N(hoehe - o.Y1 * k) & " m " & N(o.X2 * k) & " " & N(hoehe - o.Y2 * k) & " l S")
                        Case "B"c
                            If o.Bild Is Nothing Then Continue For
                            Using bmp As New Bitmap(o.Bild.Width, o.Bild.Height), g = Graphics.FromImage(bmp), ms As New IO.MemoryStream
                                g.Clear(Color.White)
                                g.DrawImage(o.Bild, 0, 0, o.Bild.Width, o.Bild.Height)
                                bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                                Dim nr = Neues("<< /Type /XObject /Subtype /Image /Width " & bmp.Width & " /Height " & bmp.Height & " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length " & ms.Length & " >>" & vbLf & "stream" & vbLf, ms.ToArray)
                                bilder &= " /Im" & nr & " " & nr & " 0 R"
                                sb.AppendLine("q " & N((o.X2 - o.X1) * k) & " 0 0 " & N((o.Y2 - o.Y1) * k) & " " & N(o.X1 * k) & " " & N(hoehe - o.Y2 * k) & " cm /Im" & nr & " Do Q")
                            End Using
                        Case Else
                            If o.Rahmen Then sb.AppendLine(N(o.Stift * k) & " w " & Farbe(o.StiftFarbe) & " RG " & N(o.X1 * k) & " " & N(hoehe - o.Y2 * k) & " " & N((o.X2 - o.X1) * k) & " " & N((o.Y2 - o.Y1) * k) & " re S")
                            For i = 0 To o.Zeilen.Count - 1
                                Dim x = ZeileX(o, o.Zeilen(i)) * k
                                Dim y = hoehe - (o.Y1 + i * Zeilenhoehe(o.Groesse)) * k - o.Groesse * 0.9
                                Dim t As New System.Text.StringBuilder
                                For Each b In ansi.GetBytes(o.Zeilen(i))
                                    t.Append(If(b < 32 OrElse b > 126, "\" & Convert.ToString(b, 8).PadLeft(3, "0"c), If(b = 40 OrElse b = 41 OrElse b = 92, "\", "") & ChrW(b)))
                                Next
                                sb.AppendLine("BT /F" & (1 + If(o.Fett, 1, 0) + If(o.Kursiv, 2, 0)) & " " & N(o.Groesse) & " Tf " & Farbe(o.Farbe) & " rg " & N(x) & " " & N(y) & " Td (" & t.ToString & ") Tj ET")
                                If o.Unterstrichen Then sb.AppendLine(N(o.Groesse / 20) & " w " & Farbe(o.Farbe) & " RG " & N(x) & " " & N(y - 1) & " m " & N(x + Breite(o.Zeilen(i), o.Groesse, o.Fett) * k) & " " & N(y - 1) & " l S")
                            Next
                    End Select
                Next
                Dim inhalt = Strom(ansi.GetBytes(sb.ToString))
                kinder.Add(Neues("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & N(PageWidth * k) & " " & N(hoehe) & "] /Resources << /Font << /F1 3 0 R /F2 4 0 R /F3 5 0 R /F4 6 0 R >> /XObject <<" & bilder & " >> >> /Contents " & inhalt & " 0 R >>", Nothing) & " 0 R")
            Next
            objekte(0) = ansi.GetBytes("<< /Type /Catalog /Pages 2 0 R >>")
            objekte(1) = ansi.GetBytes("<< /Type /Pages /Kids [" & String.Join(" ", kinder) & "] /Count " & kinder.Count & " >>")
            Using datei As New IO.FileStream(path, IO.FileMode.Create)
                Dim Schreibe = Sub(s As String)
                                   Dim b = ansi.GetBytes(s)
                                   datei.Write(b, 0, b.Length)
                               End Sub
                Schreibe("%PDF-1.4" & vbLf)
                Dim xref As New System.Text.StringBuilder("xref" & vbLf & "0 " & objekte.Count + 1 & vbLf & "0000000000 65535 f " & vbLf)
                For i = 0 To objekte.Count - 1
                    xref.Append(datei.Position.ToString("0000000000") & " 00000 n " & vbLf)
                    Schreibe(i + 1 & " 0 obj" & vbLf)
                    datei.Write(objekte(i), 0, objekte(i).Length)
                    Schreibe(vbLf & "endobj" & vbLf)
                Next
                Dim start = datei.Position
                Schreibe(xref.ToString & "trailer" & vbLf & "<< /Size " & objekte.Count + 1 & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & start & vbLf & "%%EOF" & vbLf)
            End Using
            Return True
        End Function

    End Class

End Namespace
