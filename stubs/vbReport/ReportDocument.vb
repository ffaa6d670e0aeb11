''' <summary>
''' Stand-in for vbReport's ReportDocument, which no package registry serves: a PrintDocument that
''' prints the rows of DataSource as a table under a title, with the members that frmCC uses.
''' Every page carries the title, the two subtitles and the left footer.
''' </summary>
Public Class ReportDocument
    Inherits PrintDocument

    Public Property Title As String = ""
    Public Property SubTitleLeft As String = ""
    Public Property SubTitleRight As String = ""
    Public Property FooterLeft As String = ""
    Public Property Font As Font = New Font(FontFamily.GenericSansSerif, 10)
    Public Property DataSource As IList
    ''' <summary>Takes the columns from the public properties of the rows' class, in name order.</summary>
    Public Property AutoDiscover As Boolean

    Private mColumns As Reflection.PropertyInfo()
    Private mNextRow As Integer

    Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
        MyBase.OnBeginPrint(e)
        mNextRow = 0
        mColumns = New Reflection.PropertyInfo() {}
        If AutoDiscover AndAlso DataSource IsNot Nothing AndAlso DataSource.Count > 0 Then
            mColumns = DataSource(0).GetType().GetProperties()
            Array.Sort(mColumns, Function(a, b) String.CompareOrdinal(a.Name, b.Name))
        End If
    End Sub

    Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
        MyBase.OnPrintPage(e)
        Dim g As Graphics = e.Graphics
        Dim area As Rectangle = e.MarginBounds
        Dim lineHeight As Single = Font.GetHeight(g)
        Dim columnWidth As Single = area.Width / Math.Max(mColumns.Length, 1)
        Dim y As Single = area.Top

        Using titleFont As New Font(Font.FontFamily, Font.Size * 1.4F, FontStyle.Bold), headingFont As New Font(Font, FontStyle.Bold)
            g.DrawString(Title, titleFont, Brushes.Black, New RectangleF(area.Left, y, area.Width, area.Height))
            y += g.MeasureString(Title, titleFont, area.Width).Height
            g.DrawString(SubTitleLeft, Font, Brushes.Black, area.Left, y)
            g.DrawString(SubTitleRight, Font, Brushes.Black, area.Right - g.MeasureString(SubTitleRight, Font).Width, y)
            y += lineHeight * 2
            For i As Integer = 0 To mColumns.Length - 1
                ' The a1..a6 prefixes only set the order, so the heading leaves them out.
                Dim heading As String = Text.RegularExpressions.Regex.Replace(mColumns(i).Name, "^a\d+", "")
                g.DrawString(heading, headingFont, Brushes.Black, area.Left + i * columnWidth, y)
            Next
            y += lineHeight * 1.5F
        End Using

        Do While mColumns.Length > 0 AndAlso mNextRow < DataSource.Count AndAlso y + lineHeight <= area.Bottom - lineHeight * 2
            For i As Integer = 0 To mColumns.Length - 1
                g.DrawString("" & mColumns(i).GetValue(DataSource(mNextRow), Nothing), Font, Brushes.Black, area.Left + i * columnWidth, y)
            Next
            y += lineHeight
            mNextRow += 1
        Loop

        g.DrawString(FooterLeft, Font, Brushes.Black, area.Left, area.Bottom - lineHeight)
        e.HasMorePages = mColumns.Length > 0 AndAlso mNextRow < DataSource.Count
    End Sub
End Class
