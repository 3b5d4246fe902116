''' <summary>
''' Shows one page at a time from a list of panels. Wizard keeps WizardPage panels in Pages, and on
''' load and on each Back or Next click ShowPage hides all but one page, docks that page to fill the
''' space above the button bar, and enables the buttons for its position. ShowPage only changes
''' visibility, docking and z-order, so a page has to be in Pages and among the Wizard's controls
''' before load to be seen. WizardPage paints its own header band, with a bold title, over its
''' background.
''' </summary>
Public Enum WizardPageStyle
    Standard
End Enum

''' <summary>
''' Shows one page of Pages at a time above a bar with Back and Next. Back is off on the first page,
''' and on the last page unless IsLastPageBackable; Next is off on the last page.
''' </summary>
Public Class Wizard
    Inherits UserControl

    Private ReadOnly _pages As New List(Of WizardPage)
    ''' <summary>
    ''' Stays -1 until the first ShowPage, and Back and Next step from it; with no pages it stays -1
    ''' and ShowPage ignores every index the buttons give it.
    ''' </summary>
    Private _pageIndex As Integer = -1

    Private ReadOnly pnlBar As New Panel
    Friend WithEvents btnBack As New Button
    Friend WithEvents btnNext As New Button

    Public Sub New()
        MyBase.New()
        btnBack.Text = "< Back"
        btnNext.Text = "Next >"
        pnlBar.Dock = DockStyle.Bottom
        pnlBar.Height = 48
        For Each btn As Button In {btnBack, btnNext}
            btn.Anchor = AnchorStyles.Top Or AnchorStyles.Right
            btn.Size = New Size(75, 23)
            pnlBar.Controls.Add(btn)
        Next
        Controls.Add(pnlBar)
    End Sub

    Public ReadOnly Property Pages As List(Of WizardPage)
        Get
            Return _pages
        End Get
    End Property

    Public Property IsLastPageBackable As Boolean = False

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        ' Placed here rather than in New because the docked bar has its final width only once the
        ' control is loaded; the right anchor keeps the buttons at the right edge after that. Next
        ' sits 12 pixels in from the edge and Back 6 pixels to its left.
        btnNext.Location = New Point(pnlBar.Width - btnNext.Width - 12, 12)
        btnBack.Location = New Point(btnNext.Left - btnBack.Width - 6, 12)
        ShowPage(0)
    End Sub

    Private Sub ShowPage(ByVal index As Integer)
        ' Out-of-range indexes are ignored, so a step past either end changes nothing.
        If index < 0 OrElse index >= _pages.Count Then Exit Sub
        _pageIndex = index
        For Each page As WizardPage In _pages
            ' Pages are compared by reference, so only the page at index stays visible.
            page.Visible = page Is _pages(index)
        Next
        ' The page is docked last, so it fills what the bar leaves.
        _pages(index).Dock = DockStyle.Fill
        _pages(index).BringToFront()
        Dim isLast As Boolean = index = _pages.Count - 1
        ' With three pages, index 0 enables only Next, index 1 enables both, and index 2 enables
        ' Back only when IsLastPageBackable is true.
        btnBack.Enabled = index > 0 AndAlso (Not isLast OrElse IsLastPageBackable)
        btnNext.Enabled = Not isLast
    End Sub

    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBack.Click
        ShowPage(_pageIndex - 1)
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
        ShowPage(_pageIndex + 1)
    End Sub
End Class

''' <summary>
''' A page of the Wizard. Its Title is drawn in a header band HeaderAreaHeight high, indented by
''' HeaderTextPadding.
''' </summary>
Public Class WizardPage
    Inherits Panel

    Private _title As String = ""
    Private _headerAreaHeight As Integer = 36
    Private _headerTextPadding As Integer = 8

    Public Sub New()
        MyBase.New()
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    Public Property Title As String
        Get
            Return _title
        End Get
        Set(ByVal value As String)
            _title = value
            Invalidate()
        End Set
    End Property

    Public Property HeaderAreaHeight As Integer
        Get
            Return _headerAreaHeight
        End Get
        Set(ByVal value As Integer)
            _headerAreaHeight = value
            Invalidate()
        End Set
    End Property

    Public Property HeaderTextPadding As Integer
        Get
            Return _headerTextPadding
        End Get
        Set(ByVal value As Integer)
            _headerTextPadding = value
            Invalidate()
        End Set
    End Property

    Public Property Style As WizardPageStyle = WizardPageStyle.Standard
    Public Property HeaderGlyphSIze As Integer
    Public Property WelcomeGlyphLocation As Point
    Public Property WelcomeGlyphSize As Integer
    Public Property WelcomeStripColor1 As Color
    Public Property WelcomeStripColor2 As Color
    Public Property WelcomeStripMode As Drawing2D.LinearGradientMode
    Public Property WelcomeStripWidth As Integer

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        ' The band spans the page's full width and is painted as background, under any child
        ' controls placed in it.
        Dim header As New Rectangle(0, 0, Width, _headerAreaHeight)
        e.Graphics.FillRectangle(SystemBrushes.Window, header)
        ' The separating line sits on the band's last pixel row.
        e.Graphics.DrawLine(SystemPens.ControlDark, 0, header.Bottom - 1, Width, header.Bottom - 1)
        ' A 10-point bold title font in the page's own font family, created and disposed on each
        ' paint.
        Using titleFont As New Font(Font.FontFamily, 10, FontStyle.Bold)
            ' The title starts HeaderTextPadding pixels in and is centred vertically in the band.
            Dim textArea As New Rectangle(_headerTextPadding, 0, Width - _headerTextPadding, _headerAreaHeight)
            TextRenderer.DrawText(e.Graphics, _title, titleFont, textArea, ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
        End Using
    End Sub
End Class
