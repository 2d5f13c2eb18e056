' Stand-in for the DataDynamics ActiveReports report engine, which is not to be had here. It holds
' only the members that the program's reports and form use. Run lays the report out for real from
' its layout file (XML, sizes in points) and the records that FetchData hands it; PdfExport writes
' the pages through PDFsharp and Document.Print hands them to the printer stand-in.

Namespace DataDynamics.ActiveReports

    Public Class ActiveReport
        Public ReadOnly Property Sections As New Dictionary(Of String, Section)
        Public ReadOnly Property Fields As New FieldCollection
        Public ReadOnly Property Document As New Global.DataDynamics.ActiveReports.Document.Document

        Public Event DataInitialize As EventHandler
        Public Event FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs)

        Public Class FetchEventArgs
            Inherits EventArgs
            Public EOF As Boolean
        End Class

        ' Each element below the root is a section, each element below a section a control; the
        ' element names the type and its attributes set its properties.
        Public Sub LoadLayout(ByVal type As Type, ByVal resourceName As String)
            Dim xmlLayout = XDocument.Load(type.Assembly.GetManifestResourceStream(resourceName)).Root
            Document.PageWidth = CSng(xmlLayout.Attribute("PageWidth"))
            Document.PageHeight = CSng(xmlLayout.Attribute("PageHeight"))
            Document.Margin = CSng(xmlLayout.Attribute("Margin"))
            Sections.Clear()
            For Each xmlSection In xmlLayout.Elements
                Dim objSection As Section = Create(xmlSection)
                For Each xmlControl In xmlSection.Elements
                    objSection.Controls.Add(Create(xmlControl))
                Next
                Sections.Add(objSection.Name, objSection)
            Next
        End Sub

        Private Shared Function Create(ByVal xmlElement As XElement) As Object
            Dim objNew = Activator.CreateInstance(Type.GetType("DataDynamics.ActiveReports." & xmlElement.Name.LocalName, True))
            For Each xmlAttribute In xmlElement.Attributes
                Dim objProperty = objNew.GetType.GetProperty(xmlAttribute.Name.LocalName)
                objProperty.SetValue(objNew, Convert.ChangeType(xmlAttribute.Value, objProperty.PropertyType, CultureInfo.InvariantCulture))
            Next
            Return objNew
        End Function

        ' Lays the records out column by column below the page header. A page ends when its columns
        ' are full or when a group field that starts a new page changes; the page header is
        ' formatted once the page's first record has been fetched. With no record, one page holds
        ' only the page header.
        Public Sub Run(Optional ByVal blnWait As Boolean = True)
            Dim objHeader As PageHeader = Nothing, objGroup As GroupHeader = Nothing, objDetail As Detail = Nothing
            For Each objSection In Sections.Values
                If TypeOf objSection Is PageHeader Then objHeader = objSection
                If TypeOf objSection Is GroupHeader Then objGroup = objSection
                If TypeOf objSection Is Detail Then objDetail = objSection
            Next
            Dim intLines As Integer = Int((Document.PageHeight - 2 * Document.Margin - objHeader.Height) / objDetail.Height)
            Dim sngColumnWidth As Single = (Document.PageWidth - 2 * Document.Margin) / objDetail.ColumnCount
            Dim objPage As Document.Page = Nothing
            Dim intRow As Integer
            Dim objGroupValue As Object = Nothing

            Document.Pages.Clear()
            RaiseEvent DataInitialize(Me, EventArgs.Empty)
            Do
                Dim eArgs As New FetchEventArgs With {.EOF = True}
                RaiseEvent FetchData(Me, eArgs)
                If eArgs.EOF Then Exit Do
                Dim objValue As Object = Fields(objGroup.DataField).Value
                If objPage Is Nothing OrElse intRow = intLines * objDetail.ColumnCount OrElse
                   (objGroup.NewPage AndAlso Not Equals(objValue, objGroupValue)) Then
                    objPage = New Document.Page
                    Document.Pages.Add(objPage)
                    intRow = 0
                    objHeader.Place(objPage, Document.Margin, Document.Margin, Document.Pages.Count)
                End If
                objGroupValue = objValue
                For Each objControl In objDetail.Controls.OfType(Of TextBox)
                    If objControl.DataField <> "" Then objControl.Text = Convert.ToString(Fields(objControl.DataField).Value)
                Next
                objDetail.Place(objPage, Document.Margin + (intRow \ intLines) * sngColumnWidth,
                                Document.Margin + objHeader.Height + (intRow Mod intLines) * objDetail.Height, Document.Pages.Count)
                intRow += 1
            Loop
            If objPage Is Nothing Then
                Document.Pages.Add(New Document.Page)
                objHeader.Place(Document.Pages(0), Document.Margin, Document.Margin, 1)
            End If
            For Each objItem In Document.Pages.SelectMany(Function(p) p.Items).Where(Function(i) i.Summary = "PageCount")
                objItem.Text = Document.Pages.Count.ToString
            Next
        End Sub
    End Class

    Public Class Field
        Public Property Value As Object
    End Class

    Public Class FieldCollection
        Inherits Dictionary(Of String, Field)

        Public Overloads Sub Add(ByVal name As String)
            Me(name) = New Field
        End Sub
    End Class

    Public Class Section
        Public Property Name As String
        Public Property Height As Single
        Public ReadOnly Property Controls As New List(Of Object)
        Public Event Format As EventHandler

        ' Formats the section, then puts its controls on the page with the section's top left at x, y.
        Friend Sub Place(ByVal objPage As Document.Page, ByVal x As Single, ByVal y As Single, ByVal intPage As Integer)
            RaiseEvent Format(Me, EventArgs.Empty)
            For Each objControl As ReportControl In Controls
                Dim objItem As New Document.PageItem With {.X = x + objControl.Left, .Y = y + objControl.Top,
                    .Width = objControl.Width, .Height = objControl.Height}
                Dim objLabel = TryCast(objControl, Label)
                If objLabel IsNot Nothing Then
                    objItem.Text = objLabel.Text
                    objItem.FontSize = objLabel.FontSize
                End If
                Dim objBox = TryCast(objControl, TextBox)
                If objBox IsNot Nothing Then
                    objItem.Summary = objBox.Summary
                    If objBox.Summary = "PageNumber" Then objItem.Text = intPage.ToString
                End If
                objPage.Items.Add(objItem)
            Next
        End Sub
    End Class

    Public Class PageHeader
        Inherits Section
    End Class

    Public Class GroupHeader
        Inherits Section
        Public Property DataField As String
        Public Property NewPage As Boolean
    End Class

    Public Class Detail
        Inherits Section
        Public Property ColumnCount As Integer = 1
    End Class

    Public Class GroupFooter
        Inherits Section
    End Class

    Public Class PageFooter
        Inherits Section
    End Class

    Public Class ReportControl
        Public Property Name As String
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Class Label
        Inherits ReportControl
        Public Property Text As String = ""
        Public Property FontSize As Single = 9
    End Class

    ' Summary is PageNumber or PageCount where the box shows the page number or the page count.
    Public Class TextBox
        Inherits Label
        Public Property DataField As String = ""
        Public Property Summary As String = ""
    End Class

    ' Drawn from its top left to its bottom right: a zero width gives an upright line.
    Public Class Line
        Inherits ReportControl
    End Class
End Namespace

Namespace DataDynamics.ActiveReports.Document

    Public Class Document
        Public Property PageWidth As Single
        Public Property PageHeight As Single
        Public Property Margin As Single
        Public ReadOnly Property Pages As New List(Of Page)

        Public Sub Print(ByVal blnDialog As Boolean, ByVal blnStatus As Boolean, ByVal blnThread As Boolean)
            ' Each page goes as lines of text: the texts that share a top, from left to right.
            For intPage As Integer = 1 To Pages.Count
                PrinterStandIn.PrintPage(intPage, From objItem In Pages(intPage - 1).Items Where objItem.Text IsNot Nothing
                                                  Order By objItem.Y, objItem.X Group By objItem.Y Into Group
                                                  Select String.Join("  ", Group.Select(Function(i) i.Text)))
            Next
        End Sub
    End Class

    Public Class Page
        Public ReadOnly Property Items As New List(Of PageItem)
    End Class

    ' A text, or a line where Text is Nothing, placed on a page in points.
    Public Class PageItem
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Text As String
        Public Property FontSize As Single
        Public Property Summary As String
    End Class
End Namespace

Namespace DataDynamics.ActiveReports.Export.Pdf

    ' The permissions are kept as the designer sets them, by value.
    <Flags>
    Public Enum PdfPermissions
        None = 0
    End Enum

    Public Class PdfSecurity
        Public Property Permissions As PdfPermissions
    End Class

    Public Class PdfExport
        Inherits System.ComponentModel.Component

        Public ReadOnly Property Security As New PdfSecurity

        Public Sub Export(ByVal objDocument As Document.Document, ByVal strFileName As String)
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New IpaGothicResolver
            Using objPdf As New PdfDocument
                For Each objPage In objDocument.Pages
                    Dim objPdfPage = objPdf.AddPage()
                    objPdfPage.Width = XUnit.FromPoint(objDocument.PageWidth)
                    objPdfPage.Height = XUnit.FromPoint(objDocument.PageHeight)
                    Using objGraphics = XGraphics.FromPdfPage(objPdfPage)
                        For Each objItem In objPage.Items
                            If objItem.Text Is Nothing Then
                                objGraphics.DrawLine(XPens.Black, objItem.X, objItem.Y, objItem.X + objItem.Width, objItem.Y + objItem.Height)
                            ElseIf objItem.Text <> "" Then
                                objGraphics.DrawString(objItem.Text, New XFont("IPAGothic", objItem.FontSize), XBrushes.Black,
                                    New XRect(objItem.X, objItem.Y, objItem.Width, objItem.Height), XStringFormats.TopLeft)
                            End If
                        Next
                    End Using
                Next
                objPdf.Save(strFileName)
            End Using
        End Sub

        ' Every face is IPA Gothic from Debian's fonts-ipafont-gothic, embedded in the PDF.
        Private Class IpaGothicResolver
            Implements IFontResolver

            Public Function ResolveTypeface(ByVal familyName As String, ByVal bold As Boolean, ByVal italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
                Return New FontResolverInfo("IPAGothic")
            End Function

            Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
                Return File.ReadAllBytes("/usr/share/fonts/opentype/ipafont-gothic/ipag.ttf")
            End Function
        End Class
    End Class
End Namespace
