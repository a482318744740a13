' Stand-in for the maker's photometric library PhotomControl1: the candela web, the photometric
' data with its Type C / Type B conversion, and PhotomCtl, which reads and writes IES LM-63-2002
' files and draws a plain polar plot for the preview.
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace PhotomControl1

    Public Class Enums
        Public Enum CoordSystemTypes
            TypeCV = 0
            TypeBH = 1
        End Enum
    End Class

    ''' <summary>One candela web: Candelas(vertical, horizontal). Arrays may be one slot longer
    ''' than the counts.</summary>
    Public Class CandelaWeb
        Public HorizontalCount As Integer
        Public VerticalCount As Integer
        Public Horizontals() As Single = New Single() {}
        Public Verticals() As Single = New Single() {}
        Public Candelas(,) As Single = New Single(-1, -1) {}
        Public MaxCdValue As Single
        Public MaxCdHorIndex As Integer
        Public MaxCdVertIndex As Integer

        Public Function GetHorizontalIndex(ByVal angle As Single) As Integer
            Return IndexOf(Horizontals, HorizontalCount, angle)
        End Function

        Public Function GetVerticalIndex(ByVal angle As Single) As Integer
            Return IndexOf(Verticals, VerticalCount, angle)
        End Function

        Public ReadOnly Property HorizontalCenterIndex() As Integer
            Get
                Return GetHorizontalIndex(0)
            End Get
        End Property

        Public ReadOnly Property VerticalCenterIndex() As Integer
            Get
                Return GetVerticalIndex(0)
            End Get
        End Property

        Private Shared Function IndexOf(ByVal angles() As Single, ByVal count As Integer, ByVal angle As Single) As Integer
            For i As Integer = 0 To count - 1
                If angles(i) = angle Then Return i
            Next
            Return -1
        End Function

        Public Sub SetAngles(ByVal verts() As Single, ByVal hors() As Single)
            VerticalCount = verts.Length
            HorizontalCount = hors.Length
            Verticals = CType(verts.Clone(), Single())
            Horizontals = CType(hors.Clone(), Single())
            Candelas = New Single(VerticalCount - 1, HorizontalCount - 1) {}
        End Sub

        Public Sub FindMax()
            MaxCdValue = 0
            For h As Integer = 0 To HorizontalCount - 1
                For v As Integer = 0 To VerticalCount - 1
                    If Candelas(v, h) > MaxCdValue Then
                        MaxCdValue = Candelas(v, h)
                        MaxCdHorIndex = h
                        MaxCdVertIndex = v
                    End If
                Next
            Next
        End Sub

        Public Function Copy() As CandelaWeb
            Dim w As CandelaWeb = CType(MemberwiseClone(), CandelaWeb)
            w.Horizontals = CType(Horizontals.Clone(), Single())
            w.Verticals = CType(Verticals.Clone(), Single())
            w.Candelas = CType(Candelas.Clone(), Single(,))
            Return w
        End Function

        ''' <summary>Candela in a direction by bilinear interpolation, 0 outside the web.</summary>
        Public Function Interpolate(ByVal vert As Single, ByVal hor As Single) As Single
            Dim v0, h0 As Integer
            Dim tv, th As Single
            If Not Bracket(Verticals, VerticalCount, vert, v0, tv) Then Return 0
            If Not Bracket(Horizontals, HorizontalCount, hor, h0, th) Then Return 0
            Dim v1 As Integer = Math.Min(v0 + 1, VerticalCount - 1)
            Dim h1 As Integer = Math.Min(h0 + 1, HorizontalCount - 1)
            Dim a As Single = Candelas(v0, h0) + (Candelas(v1, h0) - Candelas(v0, h0)) * tv
            Dim b As Single = Candelas(v0, h1) + (Candelas(v1, h1) - Candelas(v0, h1)) * tv
            Return a + (b - a) * th
        End Function

        Private Shared Function Bracket(ByVal angles() As Single, ByVal count As Integer, ByVal a As Single, ByRef i As Integer, ByRef t As Single) As Boolean
            If count = 0 Then Return False
            If count = 1 Then
                i = 0 : t = 0
                Return Math.Abs(a - angles(0)) < 0.001
            End If
            For i = 0 To count - 2
                If a >= angles(i) - 0.001 And a <= angles(i + 1) + 0.001 Then
                    t = Math.Max(0, Math.Min(1, (a - angles(i)) / (angles(i + 1) - angles(i))))
                    Return True
                End If
            Next
            Return False
        End Function
    End Class

    Public Class Keyword
        Public Name As String
        Public Value As String

        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    Public Class DataClass
        Public C As New CandelaWeb
        Public B As New CandelaWeb
        Public CoordSystem As Enums.CoordSystemTypes = Enums.CoordSystemTypes.TypeCV
        Public Keywords As New List(Of Keyword)

        Public TiltInclude As Boolean
        Public TiltOrientate As Integer = 1
        Public TiltAngNum As Integer
        Public TiltAngles() As Single = New Single() {}
        Public TiltMultFactors() As Single = New Single() {}

        Public LampCount As Integer = 1
        Public LumensPerLamp As Single = 1000
        Public CdMultiplier As Single = 1
        ''' <summary>1 = feet, 2 = meters.</summary>
        Public UnitsType As Integer = 1
        Public Width As Single
        Public Length As Single
        Public Height As Single
        Public BallastFactor As Single = 1
        Public FutureUse As Single = 1
        Public InputWatts As Single

        ''' <summary>The web of the active coordinate system.</summary>
        Public ReadOnly Property Web() As CandelaWeb
            Get
                If CoordSystem = Enums.CoordSystemTypes.TypeCV Then Return C
                Return B
            End Get
        End Property

        Public Function Copy() As DataClass
            Dim d As DataClass = CType(MemberwiseClone(), DataClass)
            d.C = C.Copy()
            d.B = B.Copy()
            d.Keywords = New List(Of Keyword)
            For Each k As Keyword In Keywords
                d.Keywords.Add(New Keyword(k.Name, k.Value))
            Next
            d.TiltAngles = CType(TiltAngles.Clone(), Single())
            d.TiltMultFactors = CType(TiltMultFactors.Clone(), Single())
            Return d
        End Function

        ' Conventions of the conversion. Type C: vertical angle V from nadir (0 down, 180 up),
        ' horizontal angle H about the vertical axis from the 0 plane; direction
        ' (sin V cos H, sin V sin H, -cos V). Type B: the polar axis is the luminaire's lateral
        ' (y) axis; horizontal angle H turns about it from nadir, vertical angle V rises from the
        ' plane through nadir perpendicular to it; direction (cos V sin H, sin V, -cos V cos H).
        ''' <summary>Fills the web of the other system from the active one and makes it active.
        ''' The target angles are Type B -90 to 90 (frmAngles' set 8) on both axes, or Type C
        ''' vertical 0 to 180 by 5 and horizontal 0 to 360 by 10.</summary>
        Public Sub ConvertTo(ByVal target As Enums.CoordSystemTypes)
            If target = CoordSystem Then Exit Sub
            Dim src As CandelaWeb = Web
            Dim dst As New CandelaWeb
            Dim i, v, h As Integer
            If target = Enums.CoordSystemTypes.TypeBH Then
                Dim lower() As Single = {90, 80, 70, 60, 50, 40, 35, 30, 25, 20, 15, 13, 11, 10, 9, 8, 7, 6, 5.5, 5, 4, 3.5, 3, 2, 1.5, 1, 0.5}
                Dim angles(lower.Length * 2) As Single
                For i = 0 To lower.Length - 1
                    angles(i) = -lower(i)
                    angles(angles.Length - 1 - i) = lower(i)
                Next
                dst.SetAngles(angles, angles)
            Else
                Dim verts(36), hors(36) As Single
                For i = 0 To 36
                    verts(i) = i * 5
                    hors(i) = i * 10
                Next
                dst.SetAngles(verts, hors)
            End If
            For v = 0 To dst.VerticalCount - 1
                For h = 0 To dst.HorizontalCount - 1
                    Dim x, y, z As Double
                    Dim vr As Double = dst.Verticals(v) * Math.PI / 180
                    Dim hr As Double = dst.Horizontals(h) * Math.PI / 180
                    If target = Enums.CoordSystemTypes.TypeBH Then
                        x = Math.Cos(vr) * Math.Sin(hr) : y = Math.Sin(vr) : z = -Math.Cos(vr) * Math.Cos(hr)
                    Else
                        x = Math.Sin(vr) * Math.Cos(hr) : y = Math.Sin(vr) * Math.Sin(hr) : z = -Math.Cos(vr)
                    End If
                    dst.Candelas(v, h) = ReadDirection(src, x, y, z)
                Next
            Next
            dst.FindMax()
            If target = Enums.CoordSystemTypes.TypeBH Then B = dst Else C = dst
            CoordSystem = target
        End Sub

        ''' <summary>Candela of the source web (active system) in direction (x, y, z), with the
        ''' web's symmetry folded in.</summary>
        Private Function ReadDirection(ByVal src As CandelaWeb, ByVal x As Double, ByVal y As Double, ByVal z As Double) As Single
            If src.HorizontalCount = 0 Or src.VerticalCount = 0 Then Return 0
            Dim va, ha As Double
            Dim lastH As Single = src.Horizontals(src.HorizontalCount - 1)
            If CoordSystem = Enums.CoordSystemTypes.TypeCV Then
                va = Math.Acos(Math.Max(-1, Math.Min(1, -z))) * 180 / Math.PI
                ha = Math.Atan2(y, x) * 180 / Math.PI
                If ha < 0 Then ha += 360
                If src.HorizontalCount = 1 Then
                    ha = src.Horizontals(0)
                ElseIf lastH <= 90 Then
                    If ha > 180 Then ha = 360 - ha
                    If ha > 90 Then ha = 180 - ha
                ElseIf lastH <= 180 Then
                    If ha > 180 Then ha = 360 - ha
                ElseIf ha > lastH Then
                    ' a full web without its 360 plane: the gap closes on the 0 plane
                    Dim t As Double = (ha - lastH) / (360 - lastH)
                    Dim a As Single = src.Interpolate(va, lastH)
                    Dim b As Single = src.Interpolate(va, src.Horizontals(0))
                    Return a + (b - a) * t
                End If
            Else
                va = Math.Asin(Math.Max(-1, Math.Min(1, y))) * 180 / Math.PI
                ha = Math.Atan2(x, -z) * 180 / Math.PI
                If src.Verticals(0) >= 0 Then va = Math.Abs(va)
                If src.Horizontals(0) >= 0 Then ha = Math.Abs(ha)
            End If
            Return src.Interpolate(va, ha)
        End Function
    End Class

    ''' <summary>Holds the photometric data, reads and writes IES LM-63-2002 files and draws the
    ''' preview plot.</summary>
    Public Class PhotomCtl
        Public Data As New DataClass

        Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

        ''' <summary>Reads an LM-63 file. False, with Data unchanged, when it can't be read.</summary>
        Public Function ReadFile(ByVal path As String) As Boolean
            Try
                Dim d As New DataClass
                Dim lines() As String = File.ReadAllLines(path)
                Dim i As Integer = 0
                If lines.Length > 0 AndAlso lines(0).StartsWith("IESNA", StringComparison.OrdinalIgnoreCase) Then i = 1
                While i < lines.Length AndAlso Not lines(i).TrimStart().StartsWith("TILT=", StringComparison.OrdinalIgnoreCase)
                    Dim ln As String = lines(i).Trim()
                    If ln.StartsWith("[") AndAlso ln.Contains("]") Then
                        Dim e As Integer = ln.IndexOf("]"c)
                        d.Keywords.Add(New Keyword(ln.Substring(0, e + 1), ln.Substring(e + 1).Trim()))
                    End If
                    i += 1
                End While
                If i >= lines.Length Then Return False
                Dim tilt As String = lines(i).Trim().Substring(5).Trim().ToUpperInvariant()
                Dim rest As New StringBuilder
                For j As Integer = i + 1 To lines.Length - 1
                    rest.Append(lines(j)).Append(" "c)
                Next
                Dim nums As New Queue(Of Single)
                For Each t As String In rest.ToString().Split(New Char() {" "c, ","c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                    nums.Enqueue(Single.Parse(t, NumberStyles.Float, Inv))
                Next
                If tilt = "INCLUDE" Then
                    d.TiltInclude = True
                    d.TiltOrientate = CInt(nums.Dequeue())
                    d.TiltAngNum = CInt(nums.Dequeue())
                    d.TiltAngles = Take(nums, d.TiltAngNum)
                    d.TiltMultFactors = Take(nums, d.TiltAngNum)
                ElseIf tilt <> "NONE" Then
                    Return False
                End If
                d.LampCount = CInt(nums.Dequeue())
                d.LumensPerLamp = nums.Dequeue()
                d.CdMultiplier = nums.Dequeue()
                Dim nV As Integer = CInt(nums.Dequeue())
                Dim nH As Integer = CInt(nums.Dequeue())
                Dim photType As Integer = CInt(nums.Dequeue())
                If photType = 1 Then
                    d.CoordSystem = Enums.CoordSystemTypes.TypeCV
                ElseIf photType = 2 Then
                    d.CoordSystem = Enums.CoordSystemTypes.TypeBH
                Else
                    Return False
                End If
                d.UnitsType = CInt(nums.Dequeue())
                d.Width = nums.Dequeue()
                d.Length = nums.Dequeue()
                d.Height = nums.Dequeue()
                d.BallastFactor = nums.Dequeue()
                d.FutureUse = nums.Dequeue()
                d.InputWatts = nums.Dequeue()
                Dim w As CandelaWeb = d.Web
                w.SetAngles(Take(nums, nV), Take(nums, nH))
                For h As Integer = 0 To nH - 1
                    For v As Integer = 0 To nV - 1
                        w.Candelas(v, h) = nums.Dequeue()
                    Next
                Next
                w.FindMax()
                Data = d
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Private Shared Function Take(ByVal nums As Queue(Of Single), ByVal count As Integer) As Single()
            Dim res(count - 1) As Single
            For i As Integer = 0 To count - 1
                res(i) = nums.Dequeue()
            Next
            Return res
        End Function

        ''' <summary>Writes Data as an LM-63-2002 file; only Count entries of each array.</summary>
        Public Function WriteFile(ByVal path As String) As Boolean
            Dim d As DataClass = Data
            Dim w As CandelaWeb = d.Web
            Dim sb As New StringBuilder
            sb.AppendLine("IESNA:LM-63-2002")
            ' LM-63-2002 requires the keywords [TEST], [TESTLAB], [ISSUEDATE] and [MANUFAC]; this
            ' stub writes only what Keywords holds and adds none of them.
            For Each k As Keyword In d.Keywords
                sb.AppendLine((k.Name & " " & k.Value).TrimEnd())
            Next
            If d.TiltInclude Then
                sb.AppendLine("TILT=INCLUDE")
                sb.AppendLine(Num(d.TiltOrientate))
                sb.AppendLine(Num(d.TiltAngNum))
                AppendValues(sb, d.TiltAngles, d.TiltAngNum)
                AppendValues(sb, d.TiltMultFactors, d.TiltAngNum)
            Else
                sb.AppendLine("TILT=NONE")
            End If
            Dim photType As Integer = If(d.CoordSystem = Enums.CoordSystemTypes.TypeCV, 1, 2)
            sb.AppendLine(String.Join(" ", New String() {Num(d.LampCount), Num(d.LumensPerLamp), Num(d.CdMultiplier), Num(w.VerticalCount), Num(w.HorizontalCount), Num(photType), Num(d.UnitsType), Num(d.Width), Num(d.Length), Num(d.Height)}))
            sb.AppendLine(String.Join(" ", New String() {Num(d.BallastFactor), Num(d.FutureUse), Num(d.InputWatts)}))
            AppendValues(sb, w.Verticals, w.VerticalCount)
            AppendValues(sb, w.Horizontals, w.HorizontalCount)
            Dim row(w.VerticalCount - 1) As Single
            For h As Integer = 0 To w.HorizontalCount - 1
                For v As Integer = 0 To w.VerticalCount - 1
                    row(v) = w.Candelas(v, h)
                Next
                AppendValues(sb, row, w.VerticalCount)
            Next
            File.WriteAllText(path, sb.ToString())
            Return True
        End Function

        Private Shared Function Num(ByVal value As Single) As String
            Return value.ToString("0.####", Inv)
        End Function

        Private Shared Sub AppendValues(ByVal sb As StringBuilder, ByVal values() As Single, ByVal count As Integer)
            For i As Integer = 0 To count - 1
                sb.Append(Num(values(i)))
                If i Mod 10 = 9 Or i = count - 1 Then sb.AppendLine() Else sb.Append(" "c)
            Next
        End Sub

        ''' <summary>Plain polar curves of the candela web: one curve a horizontal angle, the
        ''' radius proportional to the candela, nadir down.</summary>
        Public Function DrawPlot(ByVal width As Integer, ByVal height As Integer) As Bitmap
            Dim bmp As New Bitmap(width, height)
            Dim w As CandelaWeb = Data.Web
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                Dim cx As Single = width / 2.0F, cy As Single = height / 2.0F
                Dim r As Single = Math.Min(width, height) / 2.0F - 10
                For k As Integer = 1 To 4
                    g.DrawEllipse(Pens.LightGray, cx - r * k / 4, cy - r * k / 4, r * k / 2, r * k / 2)
                Next
                g.DrawLine(Pens.LightGray, cx - r, cy, cx + r, cy)
                g.DrawLine(Pens.LightGray, cx, cy - r, cx, cy + r)
                w.FindMax()
                If w.MaxCdValue <= 0 Or w.VerticalCount < 2 Then Return bmp
                Dim colors() As Color = {Color.Blue, Color.Red, Color.Green, Color.DarkOrange, Color.Purple}
                For h As Integer = 0 To w.HorizontalCount - 1
                    Dim pts(w.VerticalCount - 1), mirrored(w.VerticalCount - 1) As PointF
                    For v As Integer = 0 To w.VerticalCount - 1
                        Dim a As Double = w.Verticals(v) * Math.PI / 180
                        Dim rr As Double = r * w.Candelas(v, h) / w.MaxCdValue
                        pts(v) = New PointF(CSng(cx + rr * Math.Sin(a)), CSng(cy + rr * Math.Cos(a)))
                        mirrored(v) = New PointF(2 * cx - pts(v).X, pts(v).Y)
                    Next
                    Using p As New Pen(colors(h Mod colors.Length))
                        g.DrawLines(p, pts)
                        g.DrawLines(p, mirrored)
                    End Using
                Next
            End Using
            Return bmp
        End Function
    End Class

End Namespace
