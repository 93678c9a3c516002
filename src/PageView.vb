''' <summary>
''' Draws a page rectangle (the child control Page) centred inside this control, with a ruler of row
''' ticks above its left side and column ticks along its top. Genislik and Uzunluk give the page
''' size in columns and rows, converted to pixels at 9.3 px per column and 20 px per row. Any resize
''' of either control re-centres the page and repaints the rulers. Clicks on the page are raised as
''' clicks on this control.
''' </summary>
Public Class PageView
    Dim DPageWidth As Integer = 0
    Dim DPageHeight As Integer = 0
    Dim DPort As String = "COM1"
    Dim DSayfaTablo As String = ""

    Private Sub PageView_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim Font As New Font(FontFamily.GenericSansSerif, 9, FontStyle.Regular, GraphicsUnit.Pixel)
        ' Rows and columns are recomputed from Page's current pixel size on each paint, e.g. 200
        ' px high gives 10 rows and ticks at rows 1 to 9.
        Dim EnYuksekSatir As Integer = CInt(Page.Height / 20)
        Dim EnYuksekKolon As Integer = CInt(Page.Width / 9.3)

        For i As Integer = 1 To EnYuksekSatir - 1
            e.Graphics.DrawLine(Pens.White, Page.Location.X - 10, (i * 20) + Page.Location.Y, Page.Location.X - 15, (i * 20) + Page.Location.Y)
            ' The label is i + 1 because the top edge counts as row 1, so the first tick reads 2.
            e.Graphics.DrawString(CStr(i + 1), Font, Brushes.White, Page.Location.X - 35, (i * 20) + Page.Location.Y - 6)

        Next

        For i As Integer = 1 To EnYuksekKolon - 1
            ' CInt rounds the fractional spacing, so column 10 sits at 93 px.
            Dim x As Integer = CInt(i * 9.3)
            Dim Kalan As Integer = i Mod 10

            e.Graphics.DrawLine(Pens.White, x + Page.Location.X, Page.Location.Y - 10, x + Page.Location.X, Page.Location.Y - 15)

            If Kalan = 0 Then
                e.Graphics.DrawString(CStr(i), Font, Brushes.White, x + Page.Location.X - 6, Page.Location.Y - 30)
            End If

        Next
        ' The font is created anew on each paint, so it is disposed here.
        Font.Dispose()
    End Sub

    Private Sub PageView_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        PageReSize()
    End Sub
    ''' <summary>
    ''' The Category attribute groups these properties under one heading in the designer's property
    ''' grid.
    ''' </summary>
    <System.ComponentModel.Category("Mobile PD")> _
    Public Overridable Property Port() As String
        Get
            Return DPort
        End Get
        Set(ByVal Value As String)
            DPort = Value
        End Set
    End Property
    <System.ComponentModel.Category("Mobile PD")> _
    Public Overridable Property Genislik() As Integer
        Get
            Return DPageWidth
        End Get
        Set(ByVal Value As Integer)
            ' Changing Page.Size raises Page.Resize, which re-centres the page; 80 columns gives
            ' 744 px.
            Page.Size = New Size(CInt(Value * 9.3), Page.Size.Height)
            DPageWidth = Value
        End Set
    End Property
    <System.ComponentModel.Category("Mobile PD")> _
    Public Overridable Property Uzunluk() As Integer
        Get
            Return DPageHeight
        End Get
        Set(ByVal Value As Integer)
            Page.Size = New Size(Page.Size.Width, Value * 20)
            DPageHeight = Value
        End Set
    End Property
    <System.ComponentModel.Category("Mobile PD")> _
    Public Overridable Property SayfaTablo() As String
        Get
            Return DSayfaTablo
        End Get
        Set(ByVal Value As String)
            DSayfaTablo = Value
        End Set
    End Property
    Private Sub Page_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Page.Click
        ' This lets handlers attached to PageView also receive clicks that land on the page.
        OnClick(e)
    End Sub

    Private Sub Page_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Page.Resize
        PageReSize()
    End Sub
    Private Sub PageReSize()
        Dim MyX, MyY, PX, PY As Integer


        ' Each offset is half the control size minus half the page size, e.g. 400 − 372 = 28,
        ' which the pin below raises to 40.
        MyX = CInt(Me.Size.Width / 2)
        PX = CInt(Page.Size.Width / 2)
        MyY = CInt(Me.Size.Height / 2)
        PY = CInt(Page.Size.Height / 2)

        Page.Location = New Point(MyX - PX, MyY - PY)
        ' A page larger than the control, or nearly as large, would get an offset too small for the
        ' rulers, so it is pinned at 30 and 40 instead. That leaves room for the column numbers
        ' drawn 30 px above it and the row numbers drawn 35 px to its left.
        If Page.Location.Y < 30 Then Page.Location = New Point(Page.Location.X, 30)
        If Page.Location.X < 40 Then Page.Location = New Point(40, Page.Location.Y)

        ' Refresh is needed so the rulers are redrawn at the page's new location.
        Refresh()
    End Sub

    Private Sub Page_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Page.Paint

    End Sub

    Private Sub PageView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
