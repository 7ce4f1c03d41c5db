' Stand-in for ComponentOne's report engine C1.C1Report (not served). Only the members that UniFees calls
' (mdlBaoCaoTongHop, the form designers, frmReportView). It loads a report layout stored as XML
' (<Reports><Report><Name/><Layout/><Groups/><Sections/><Fields/></Report></Reports>, measures in twips; a part may
' also be an attribute: <Field Name=".." FontSize="9"/>),
' binds a DataView, and renders the sections for the bound rows into pages (Pages) that DrawPage draws for printing.
' A field's text wraps within its width less a small margin each side, its lines at the font's line spacing; when it needs
' more lines than its height (with that margin above and below), the field, the fields beside it and its section grow to
' hold them (as the engine's CanGrow), and the fields below move down.
' A calculated field's Text is an expression: a column name, "quoted text", Page, Pages, SUM/COUNT/AVG/MIN/MAX(column),
' joined with &; other fields print their Text as it is.
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports System.Xml

Namespace C1.C1Report
    Public Enum SectionTypeEnum
        Detail = 0
        Header = 1
        Footer = 2
        PageHeader = 3
        PageFooter = 4
        GroupHeader1 = 5
        GroupFooter1 = 6
        GroupHeader2 = 7
        GroupFooter2 = 8
        GroupHeader3 = 9
        GroupFooter3 = 10
        GroupHeader4 = 11
        GroupFooter4 = 12
    End Enum

    Public Enum BorderStyleEnum
        Transparent = 0
        [Single] = 1
    End Enum

    ''' <summary>Font of a field: a holder whose parts the callers assign one by one.</summary>
    Public Class FieldFont
        Public Property Name As String = "Times New Roman"
        Public Property Size As Single = 11
        Public Property Bold As Boolean
        Public Property Italic As Boolean
    End Class

    Public Class Field
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Calculated As Boolean
        Public Property Left As Double
        Public Property Top As Double
        Public Property Width As Double
        Public Property Height As Double
        ''' <summary>0..8: left/centre/right by top/middle/bottom (7 centre-bottom, 8 right-bottom).</summary>
        Public Property Align As Integer = 3
        Public Property Format As String = ""
        Public Property Font As New FieldFont
        Public Property BorderStyle As BorderStyleEnum
        Public Property BorderColor As Color = Color.Black
        ''' <summary>1 or 2: the field is drawn as a line across its box (a separator).</summary>
        Public Property LineSlant As Integer
        Public Property LineWidth As Double
        Public Property Visible As Boolean = True
    End Class

    Public Class SectionFields
        Inherits List(Of Field)
        Private ReadOnly mReport As C1Report

        Friend Sub New(ByVal report As C1Report)
            mReport = report
        End Sub

        Public Overloads Function Add(ByVal name As String, ByVal text As String, ByVal left As Double, ByVal top As Double, ByVal width As Double, ByVal height As Double) As Field
            Dim f As New Field With {.Name = name, .Text = text, .Left = left, .Top = top, .Width = width, .Height = height}
            MyBase.Add(f)
            mReport.Fields.Add(f)
            Return f
        End Function
    End Class

    Public Class Section
        Public Property Name As String = ""
        Public Property Type As SectionTypeEnum
        Public Property Height As Double
        Public Property Visible As Boolean = True
        Public ReadOnly Property Fields As SectionFields

        Friend Sub New(ByVal report As C1Report, ByVal type As SectionTypeEnum)
            Me.Type = type
            Name = type.ToString()
            Fields = New SectionFields(report)
        End Sub
    End Class

    Public Class SectionCollection
        Inherits List(Of Section)

        Default Public Overloads ReadOnly Property Item(ByVal type As SectionTypeEnum) As Section
            Get
                Return MyBase.Item(CInt(type))
            End Get
        End Property
    End Class

    ''' <summary>All fields of the report, in the order added; names may repeat (the first one is found).</summary>
    Public Class ReportFields
        Inherits List(Of Field)

        Public Overloads Function Contains(ByVal name As String) As Boolean
            Return Find(Function(f) String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase)) IsNot Nothing
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Field
            Get
                Dim f As Field = Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If f Is Nothing Then Throw New ArgumentException("Field not found: " & name)
                Return f
            End Get
        End Property
    End Class

    Public Class DataSourceInfo
        ''' <summary>The bound rows: a DataView or a DataTable.</summary>
        Public Property Recordset As Object
    End Class

    ''' <summary>One line of a rendered page: text (or a line/box) at a place given in twips.</summary>
    Public Class PageItem
        Public Text As String
        Public Bounds As RectangleF
        Public Field As Field
    End Class

    Public Class ReportPage
        Public ReadOnly Items As New List(Of PageItem)
        Public Landscape As Boolean

        ''' <summary>The texts of the page, top to bottom, left to right, one per line.</summary>
        Public ReadOnly Property Text As String
            Get
                Return String.Join(vbLf, Items.Where(Function(i) i.Text <> "").
                    OrderBy(Function(i) i.Bounds.Top).ThenBy(Function(i) i.Bounds.Left).Select(Function(i) i.Text))
            End Get
        End Property
    End Class

    Public Class C1Report
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Public Property ReportName As String = ""
        Public ReadOnly Property DataSource As New DataSourceInfo
        Public ReadOnly Property Fields As New ReportFields
        Public ReadOnly Property Sections As New SectionCollection
        Private ReadOnly mGroupBy As New List(Of String)
        Private mDefinition As String = ""
        Private mLandscape As Boolean
        Private mMargin() As Double = {720, 720, 720, 720}   ' left, top, right, bottom
        Private mPages As List(Of ReportPage)
        Private mPageNo As Integer

        Public Sub New()
            Clear(0)
        End Sub

        ''' <summary>The layout XML; setting it loads its first report.</summary>
        Public Property ReportDefinition As String
            Get
                Return mDefinition
            End Get
            Set(ByVal value As String)
                mDefinition = value
                If Not String.IsNullOrEmpty(value) Then
                    Dim doc As New XmlDocument
                    doc.LoadXml(value)
                    Load(doc, Nothing)
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Private Sub Clear(ByVal groups As Integer)
            Fields.Clear()
            Sections.Clear()
            mGroupBy.Clear()
            For t As Integer = 0 To 4 + 2 * groups
                Sections.Add(New Section(Me, CType(t, SectionTypeEnum)))
            Next
            mPages = Nothing
        End Sub

        ''' <summary>Loads the report named reportName of the document (the first one if none has that name).</summary>
        Public Sub Load(ByVal doc As XmlDocument, ByVal reportName As String)
            Dim rpt As XmlNode = Nothing
            For Each n As XmlNode In doc.SelectNodes("//Report")
                If rpt Is Nothing OrElse (reportName <> "" AndAlso Val1(n, "Name") = reportName) Then rpt = n
                If Val1(n, "Name") = reportName Then Exit For
            Next
            If rpt Is Nothing Then Throw New ArgumentException("No report in the layout: " & reportName)
            Dim groups As XmlNodeList = rpt.SelectNodes("Groups/Group")
            Clear(groups.Count)
            For Each g As XmlNode In groups
                mGroupBy.Add(Val1(g, "GroupBy"))
            Next
            ReportName = Val1(rpt, "Name")
            mLandscape = Val1(rpt, "Layout/Orientation") = "2"
            Dim names() As String = {"MarginLeft", "MarginTop", "MarginRight", "MarginBottom"}
            For i As Integer = 0 To 3
                mMargin(i) = Num(Val1(rpt, "Layout/" & names(i)), 720)
            Next
            For Each s As XmlNode In rpt.SelectNodes("Sections/Section")
                Dim sec As Section = FindSection(Val1(s, "Type"))
                If sec Is Nothing Then sec = FindSection(Val1(s, "Name"))
                If sec Is Nothing Then Continue For
                sec.Height = Num(Val1(s, "Height"), 0)
                sec.Visible = Val1(s, "Visible") <> "0"
            Next
            For Each x As XmlNode In rpt.SelectNodes("Fields/Field")
                Dim sec As Section = FindSection(Val1(x, "Section"))
                If sec Is Nothing Then Continue For
                Dim f As Field = sec.Fields.Add(Val1(x, "Name"), Val1(x, "Text"), Num(Val1(x, "Left"), 0), Num(Val1(x, "Top"), 0),
                                                Num(Val1(x, "Width"), 0), Num(Val1(x, "Height"), 0))
                f.Calculated = Val1(x, "Calculated") = "-1" OrElse Val1(x, "Calculated") = "1"
                f.Align = CInt(Num(Val1(x, "Align"), 3))
                f.Format = Val1(x, "Format")
                f.BorderStyle = CType(CInt(Num(Val1(x, "BorderStyle"), 0)), BorderStyleEnum)
                f.LineSlant = CInt(Num(Val1(x, "LineSlant"), 0))
                f.Visible = Val1(x, "Visible") <> "0"
                If Val1(x, "Font/Name") <> "" Then f.Font.Name = Val1(x, "Font/Name")
                f.Font.Size = CSng(Num(Val1(x, "Font/Size"), 11))
                f.Font.Bold = Val1(x, "Font/Bold") = "-1" OrElse Val1(x, "Font/Bold") = "1"
                f.Font.Italic = Val1(x, "Font/Italic") = "-1" OrElse Val1(x, "Font/Italic") = "1"
            Next
        End Sub

        Private Function FindSection(ByVal key As String) As Section
            If key = "" Then Return Nothing
            Dim n As Integer
            If Integer.TryParse(key, n) Then Return If(n >= 0 AndAlso n < Sections.Count, Sections(n), Nothing)
            Return Sections.Find(Function(s) String.Equals(s.Name, key, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>The element at path, or else its last step as an attribute (Layout/Orientation: &lt;Layout Orientation="2"/&gt;),
        ''' or else the attribute named like it without slashes (Font/Size: FontSize).</summary>
        Private Shared Function Val1(ByVal n As XmlNode, ByVal path As String) As String
            Dim x As XmlNode = n.SelectSingleNode(path)
            If x Is Nothing Then x = n.SelectSingleNode(Regex.Replace(path, "[^/]+$", "@$0"))
            If x Is Nothing AndAlso n.Attributes IsNot Nothing Then x = n.Attributes(path.Replace("/", ""))
            Return If(x Is Nothing, "", x.InnerText)
        End Function

        Private Shared Function Num(ByVal s As String, ByVal dflt As Double) As Double
            Dim d As Double
            Return If(Double.TryParse(s, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d), d, dflt)
        End Function

        ' ---------------------------------------------------------------- rendering

        ''' <summary>The rendered pages (rendered on first use, and again after Render).</summary>
        Public ReadOnly Property Pages As List(Of ReportPage)
            Get
                If mPages Is Nothing Then Render()
                Return mPages
            End Get
        End Property

        Private ReadOnly Property PageSize As SizeF
            Get
                Return If(mLandscape, New SizeF(16840, 11907), New SizeF(11907, 16840))
            End Get
        End Property

        Private mY As Double
        Private mAll As List(Of DataRowView)

        ''' <summary>Lays out the sections for the bound rows into pages.</summary>
        Public Sub Render()
            mPages = New List(Of ReportPage)
            Dim dv As DataView = Nothing
            If TypeOf DataSource.Recordset Is DataView Then dv = DataSource.Recordset
            If TypeOf DataSource.Recordset Is DataTable Then dv = CType(DataSource.Recordset, DataTable).DefaultView
            Dim rows As New List(Of DataRowView)
            If dv IsNot Nothing Then rows.AddRange(dv.Cast(Of DataRowView)())
            If mGroupBy.Count > 0 Then
                ' Stable sort by the group values (dates and numbers by value, text by the culture), as the engine groups the rows.
                Dim order = rows.Select(Function(r, i) New With {r, i}).OrderBy(Function(x) 0)
                For k As Integer = 0 To mGroupBy.Count - 1
                    Dim level As Integer = k
                    order = order.ThenBy(Function(x) Column(x.r, mGroupBy(level)), GroupOrder)
                Next
                rows = order.ThenBy(Function(x) x.i).Select(Function(x) x.r).ToList()
            End If
            mAll = rows
            NewPage(True)
            Dim n As Integer = mGroupBy.Count
            Dim scopes(n) As List(Of DataRowView)
            For i As Integer = 0 To rows.Count - 1
                Dim lvl As Integer = 0
                If i > 0 Then
                    lvl = n
                    For k As Integer = 0 To n - 1
                        If GroupKey(rows(i), k) <> GroupKey(rows(i - 1), k) Then lvl = k : Exit For
                    Next
                    For k As Integer = n - 1 To lvl Step -1
                        Emit(Sections(6 + 2 * k), scopes(k)(0), scopes(k))
                    Next
                End If
                For k As Integer = lvl To n - 1
                    Dim key As String = GroupKey(rows(i), k)
                    scopes(k) = rows.Skip(i).TakeWhile(Function(r) GroupKey(r, k) = key).ToList()
                    Emit(Sections(5 + 2 * k), rows(i), scopes(k))
                Next
                Emit(Sections(SectionTypeEnum.Detail), rows(i), Nothing)
            Next
            If rows.Count > 0 Then
                For k As Integer = n - 1 To 0 Step -1
                    Emit(Sections(6 + 2 * k), scopes(k)(0), scopes(k))
                Next
            End If
            Emit(Sections(SectionTypeEnum.Footer), FirstRow(), mAll)
            EndPage()
            For Each p As ReportPage In mPages
                For Each it As PageItem In p.Items
                    it.Text = it.Text.Replace(ChrW(1) & "Pages" & ChrW(1), mPages.Count.ToString())
                Next
            Next
        End Sub

        Private Function FirstRow() As DataRowView
            Return If(mAll.Count > 0, mAll(0), Nothing)
        End Function

        Private Shared ReadOnly GroupOrder As IComparer(Of Object) = Comparer(Of Object).Create(
            Function(a, b) If(a IsNot Nothing AndAlso b IsNot Nothing AndAlso a.GetType() Is b.GetType() AndAlso TypeOf a Is IComparable AndAlso Not TypeOf a Is String,
                              CType(a, IComparable).CompareTo(b), String.Compare(If(a, "").ToString(), If(b, "").ToString(), StringComparison.CurrentCulture)))

        Private Function GroupKey(ByVal r As DataRowView, ByVal level As Integer) As String
            Dim s As String = ""
            For k As Integer = 0 To level
                Dim col As String = mGroupBy(k).Trim("["c, "]"c)
                s &= If(r.DataView.Table.Columns.Contains(col), r(col).ToString(), "") & ChrW(2)
            Next
            Return s
        End Function

        Private ReadOnly Property Bottom As Double
            Get
                Return PageSize.Height - mMargin(3) - Sections(SectionTypeEnum.PageFooter).Height
            End Get
        End Property

        Private Sub NewPage(ByVal first As Boolean)
            mPages.Add(New ReportPage With {.Landscape = mLandscape})
            mPageNo = mPages.Count
            mY = mMargin(1)
            If first Then Emit(Sections(SectionTypeEnum.Header), FirstRow(), mAll)
            Emit(Sections(SectionTypeEnum.PageHeader), FirstRow(), mAll)
        End Sub

        Private Sub EndPage()
            mY = Bottom
            Place(Sections(SectionTypeEnum.PageFooter), FirstRow(), mAll)
        End Sub

        Private Sub Emit(ByVal sec As Section, ByVal row As DataRowView, ByVal scope As List(Of DataRowView))
            Place(sec, row, scope, sec.Type <> SectionTypeEnum.PageHeader AndAlso sec.Type <> SectionTypeEnum.Header)
        End Sub

        Private Sub Place(ByVal sec As Section, ByVal row As DataRowView, ByVal scope As List(Of DataRowView), Optional ByVal pageBody As Boolean = False)
            If Not sec.Visible OrElse sec.Height <= 0 Then Return
            Dim items As New List(Of PageItem)
            For Each f As Field In sec.Fields
                If Not f.Visible Then Continue For
                Dim text As String = If(f.Calculated, Evaluate(f, row, scope), If(f.Text, ""))
                items.Add(New PageItem With {.Text = text, .Field = f,
                    .Bounds = New RectangleF(CSng(mMargin(0) + f.Left), CSng(f.Top), CSng(f.Width), CSng(f.Height))})
            Next
            ' A field whose wrapped text needs more height grows (the engine's CanGrow), and so do the fields beside it; those below move down.
            Dim grow As Single = 0
            For Each g As PageItem In items.OrderBy(Function(i) i.Bounds.Top).ToList()
                Dim d As Single = Needed(g) - g.Bounds.Height
                If d <= 0 Then Continue For
                Dim top As Single = g.Bounds.Top, bottom As Single = g.Bounds.Bottom
                For Each it As PageItem In items
                    If it.Bounds.Top >= bottom Then
                        it.Bounds.Y += d
                    ElseIf it.Bounds.Bottom > top Then
                        it.Bounds.Height += d
                    End If
                Next
                grow += d
            Next
            If pageBody AndAlso mY + sec.Height + grow > Bottom AndAlso mY > mMargin(1) Then
                EndPage()
                NewPage(False)
            End If
            For Each it As PageItem In items
                it.Bounds.Y += CSng(mY)
            Next
            mPages(mPages.Count - 1).Items.AddRange(items)
            mY += sec.Height + grow
        End Sub

        ''' <summary>Space (twips) that DrawPage keeps between a field's text and its left and right borders, and above and below wrapped text.</summary>
        Private Const Pad As Single = 40

        ''' <summary>The height (twips) of a field's text in its lines, with the margins above and below when it wraps.</summary>
        Private Shared Function Needed(ByVal it As PageItem) As Single
            If it.Text = "" OrElse it.Field.LineSlant <> 0 Then Return 0
            Dim lineHeight As Single
            Dim n As Integer = Lines(it, lineHeight).Count
            Return n * lineHeight + If(n > 1, 2 * Pad, 0)
        End Function

        ''' <summary>The field's text in lines, broken between words (and inside a word too long for a line) to its width inside the
        ''' margins, measured at 96 dpi as the preview draws it; lineHeight gets the font's line spacing in twips.</summary>
        Private Shared Function Lines(ByVal it As PageItem, ByRef lineHeight As Single) As List(Of String)
            Dim g As Graphics = mMeasure
            Dim result As New List(Of String)
            Using fnt As Font = NewFont(it.Field, 1440.0F / g.DpiX)
                lineHeight = fnt.Size * fnt.FontFamily.GetLineSpacing(fnt.Style) / fnt.FontFamily.GetEmHeight(fnt.Style) * 1440 / g.DpiX
                Dim w As Single = (it.Bounds.Width - 2 * Pad) * g.DpiX / 1440
                Dim fits = Function(s As String) g.MeasureString(s, fnt).Width <= w
                For Each para As String In it.Text.Replace(vbCr, "").Split(ChrW(10))
                    Dim line As String = ""
                    For Each word As String In para.Split(" "c)
                        Dim s As String = If(line = "", word, line & " " & word)
                        If line <> "" AndAlso Not fits(s) Then result.Add(line) : s = word
                        While s.Length > 1 AndAlso Not fits(s)
                            Dim n As Integer = s.Length - 1
                            While n > 1 AndAlso Not fits(s.Substring(0, n))
                                n -= 1
                            End While
                            result.Add(s.Substring(0, n))
                            s = s.Substring(n)
                        End While
                        line = s
                    Next
                    result.Add(line)
                Next
            End Using
            Return result
        End Function

        ''' <summary>One graphics for all measuring, made once.</summary>
        Private Shared ReadOnly mMeasure As Graphics = Graphics.FromImage(New Bitmap(1, 1))

        ''' <summary>The field's font, sized in units of k twips.</summary>
        Private Shared Function NewFont(ByVal f As Field, ByVal k As Single) As Font
            Dim st As FontStyle = If(f.Font.Bold, FontStyle.Bold, FontStyle.Regular) Or If(f.Font.Italic, FontStyle.Italic, FontStyle.Regular)
            Return New Font(f.Font.Name, Math.Max(f.Font.Size, 1) * 20.0F / k, st, GraphicsUnit.Pixel)
        End Function

        Private Shared ReadOnly rxAgg As New Regex("^(SUM|COUNT|AVG|MIN|MAX)\s*\((.*)\)$", RegexOptions.IgnoreCase)

        Private Function Evaluate(ByVal f As Field, ByVal row As DataRowView, ByVal scope As List(Of DataRowView)) As String
            Dim expr As String = If(f.Text, "").Trim().TrimStart("="c).Trim()
            Dim sb As New System.Text.StringBuilder
            For Each term As String In Regex.Split(expr, "&(?=(?:[^""]*""[^""]*"")*[^""]*$)")
                sb.Append(FormatValue(Term1(term.Trim(), row, If(scope, mAll)), f.Format))
            Next
            Return sb.ToString()
        End Function

        Private Function Term1(ByVal t As String, ByVal row As DataRowView, ByVal scope As List(Of DataRowView)) As Object
            If t.Length >= 2 AndAlso t.StartsWith("""") AndAlso t.EndsWith("""") Then Return t.Substring(1, t.Length - 2)
            If String.Equals(t, "Page", StringComparison.OrdinalIgnoreCase) Then Return mPageNo
            If String.Equals(t, "Pages", StringComparison.OrdinalIgnoreCase) Then Return ChrW(1) & "Pages" & ChrW(1)
            Dim m As Match = rxAgg.Match(t)
            If m.Success Then
                Dim fn As String = m.Groups(1).Value.ToUpperInvariant()
                If fn = "COUNT" Then Return scope.Count
                Dim vals As List(Of Double) = scope.Select(Function(r) Column(r, m.Groups(2).Value)).
                    Where(Function(v) v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso IsNumeric(v)).Select(Function(v) CDbl(v)).ToList()
                If vals.Count = 0 Then Return If(fn = "SUM", CObj(0.0), Nothing)
                Select Case fn
                    Case "SUM" : Return vals.Sum()
                    Case "AVG" : Return vals.Average()
                    Case "MIN" : Return vals.Min()
                    Case Else : Return vals.Max()
                End Select
            End If
            Return Column(row, t)
        End Function

        Private Shared Function Column(ByVal r As DataRowView, ByVal name As String) As Object
            name = name.Trim().Trim("["c, "]"c)
            If r Is Nothing OrElse Not r.DataView.Table.Columns.Contains(name) Then Return Nothing
            Return r(name)
        End Function

        Private Shared Function FormatValue(ByVal v As Object, ByVal fmt As String) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If TypeOf v Is Date Then Return CDate(v).ToString(If(fmt <> "", fmt, "dd/MM/yyyy"))
            If fmt <> "" AndAlso Not TypeOf v Is String AndAlso IsNumeric(v) Then Return CDbl(v).ToString(fmt)
            If fmt <> "" AndAlso TypeOf v Is String AndAlso IsNumeric(v) AndAlso CStr(v).Trim() <> "" Then Return CDbl(v).ToString(fmt)
            Return v.ToString()
        End Function

        ' ---------------------------------------------------------------- printing

        ''' <summary>Draws a rendered page (twips) on a printer page (toPrinter) or a preview page.</summary>
        Public Shared Sub DrawPage(ByVal g As Graphics, ByVal page As ReportPage, Optional ByVal rotate As Boolean = False, Optional ByVal toPrinter As Boolean = True)
            ' Mono's printer graphics take text and lines alike in points, its preview bitmaps only in pixels. Fonts are
            ' sized in those same units: libgdiplus turns a size in points into 96 dpi pixels, which the printer takes as points.
            g.PageUnit = If(toPrinter, GraphicsUnit.Point, GraphicsUnit.Pixel)
            Dim k As Single = If(toPrinter, 20.0F, 1440.0F / g.DpiX)   ' twips per unit
            g.ResetTransform()   ' Mono prints all pages on one Graphics
            If rotate Then   ' a landscape page on portrait paper (Mono prints every page portrait)
                g.TranslateTransform(11907 / k, 0)
                g.RotateTransform(90)
            End If
            For Each it As PageItem In page.Items
                Dim f As Field = it.Field
                Dim r As New RectangleF(it.Bounds.X / k, it.Bounds.Y / k, it.Bounds.Width / k, it.Bounds.Height / k)
                Using pen As New Pen(f.BorderColor, 1)
                    If f.LineSlant = 1 Then g.DrawLine(pen, r.Left, r.Top, r.Right, r.Bottom) : Continue For
                    If f.LineSlant = 2 Then g.DrawLine(pen, r.Left, r.Bottom, r.Right, r.Top) : Continue For
                    If f.BorderStyle = BorderStyleEnum.Single Then g.DrawRectangle(pen, r.X, r.Y, r.Width, r.Height)
                End Using
                If it.Text = "" Then Continue For
                Dim lineHeight As Single
                Dim ls As List(Of String) = Lines(it, lineHeight)
                lineHeight /= k
                Using fnt As Font = NewFont(f, k), sf As New StringFormat(StringFormatFlags.NoClip Or StringFormatFlags.NoWrap)
                    sf.Alignment = CType(f.Align Mod 3, StringAlignment)
                    r.Inflate(-Pad / k, If(ls.Count > 1, -Pad / k, 0))
                    Dim y As Single = r.Top + (r.Height - ls.Count * lineHeight) * Math.Min(f.Align \ 3, 2) / 2
                    For Each l As String In ls
                        g.DrawString(l, fnt, Brushes.Black, New RectangleF(r.X, y, r.Width, lineHeight), sf)
                        y += lineHeight
                    Next
                End Using
            Next
        End Sub
    End Class
End Namespace
