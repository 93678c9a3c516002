' A Label that serves as a movable field on a design page laid out on a grid of 9.3-pixel columns
' and 20-pixel rows. CreateObj places a new label with a free name, and OpenObj rebuilds one from
' a DataRow; both need ParentForm set first and add the label to it at the front of the z-order.
' Dragging moves the label, releasing snaps it to the grid and records its one-based column and
' row, and a click shows it in ParentProperty. Paint draws small corner marks around the
' borderless label.
Imports System.Windows.Forms

Public Class EtiketTool
    Inherits Label

    Dim DParent As Control
    Dim DProper As PropertyGrid
    Dim DNames As String
    ''' <summary>
    ''' Width in characters; the default of 10 matches the 93-pixel width CreateObj gives.
    ''' </summary>
    Dim DBoy As Integer = 10
    ''' <summary>
    ''' One-based row and column, written only by OpenObj and MouseUp, so a label from CreateObj
    ''' reports 0 until it is first dropped.
    ''' </summary>
    Dim DSatir As Integer = 0
    Dim DSutun As Integer = 0
    Dim DFormat As String = ""
    Dim DTip As String = "K"
    Dim DTablo As String = ""
    Dim DDongu As Boolean = False
    Dim DKaldir As Boolean = False
    Dim DSayfaSonu As Boolean = False
    ''' <summary>
    ''' mdb is True between MouseDown and MouseUp; mdx and mdy hold the press point in the label's
    ''' own coordinates.
    ''' </summary>
    Dim mdb As Boolean = False
    Dim mdx As Integer = 0
    Dim mdy As Integer = 0
    Friend WithEvents DMenu As ContextMenuStrip

    Public Property ParentForm() As Control
        Get
            Return DParent
        End Get
        Set(ByVal Value As Control)
            DParent = Value
        End Set
    End Property
    Public Property ParentProperty() As PropertyGrid
        Get
            Return DProper
        End Get
        Set(ByVal value As PropertyGrid)
            DProper = value
        End Set
    End Property
    Public Property Menu() As ContextMenuStrip
        Get
            Return DMenu
        End Get
        Set(ByVal value As ContextMenuStrip)
            DMenu = value
        End Set
    End Property

    <System.ComponentModel.Category("Mobile PD")> _
    Public ReadOnly Property Sutun() As String
        Get
            ' The Integer field is returned through an implicit conversion to String.
            Return DSutun
        End Get
    End Property

    <System.ComponentModel.Category("Mobile PD")> _
    Public ReadOnly Property Satir() As String
        Get
            Return DSatir
        End Get
    End Property

    <System.ComponentModel.Category("Mobile PD")> _
    Public Property Format() As String
        Get
            Return DFormat
        End Get
        Set(ByVal Value As String)
            DFormat = Value
        End Set
    End Property
    <System.ComponentModel.Category("Mobile PD")> _
    Public Property Tablo() As String
        Get
            Return DTablo
        End Get
        Set(ByVal Value As String)
            DTablo = Value
        End Set
    End Property

    <System.ComponentModel.Category("Mobile PD")> _
    Public Overridable Property Tip() As String
        Get
            Return DTip
        End Get
        Set(ByVal Value As String)
            ' "T" replaces the text with the current short date and "S" with the short time; any
            ' other value leaves the text as it is.
            Select Case Value
                Case "T"
                    Deger = Now.ToShortDateString
                Case "S"
                    Deger = Now.ToShortTimeString
            End Select
            DTip = Value
        End Set
    End Property

    <System.ComponentModel.Category("Mobile PD")> _
    Public Property Names() As String
        Get
            Return DNames
        End Get
        Set(ByVal value As String)
            DNames = value
        End Set
    End Property

    <System.ComponentModel.Category("Mobile PD")> _
    Public Overridable Property Karakter() As Integer
        Get
            Return DBoy
        End Get
        Set(ByVal Value As Integer)
            ' The width is 9.3 pixels per character, rounded to whole pixels: 10 gives 93, 3 gives
            ' 27.9, which becomes 28.
            Size = New Size(CInt(Value * 9.3), Size.Height)
            DBoy = Value
        End Set
    End Property
    <System.ComponentModel.Category("Mobile PD")> _
    Public Overridable Property Deger() As String
        Get
            ' Deger has no field of its own; it reads and writes the Label's Text.
            Return Text
        End Get
        Set(ByVal Value As String)
            Text = Value
        End Set
    End Property
    <System.ComponentModel.Category("Mobile PD")> _
    Public Overridable Property Dongu() As Boolean
        Get
            Return DDongu
        End Get
        Set(ByVal Value As Boolean)
            DDongu = Value
        End Set
    End Property
    <System.ComponentModel.Category("Mobile PD")> _
    Public Overridable Property SayfaSonu() As Boolean
        Get
            Return DSayfaSonu
        End Get
        Set(ByVal Value As Boolean)
            DSayfaSonu = Value
        End Set
    End Property
    Public Sub CreateObj()

        BackColor = Color.White
        BorderStyle = BorderStyle.None
        Location = New Point(10, 10)

        ' Takes the lowest "LabelN" that no control on the page holds, so a removed label's number
        ' is used again and no two labels share a name.
        Dim Say As Integer = 0
        ' For example, with Label1 and Label2 on the page, Say goes from 0 to 1 to 2 and the new
        ' name is Label3.
        For I As Integer = 0 To ParentForm.Controls.Count - 1
            If ParentForm.Controls.ContainsKey("Label" + (Say + 1).ToString) Then
                Say += 1
            End If
        Next
        Names = "Label" + (Say + 1).ToString
        Name = Names

        Font = New Font(System.Drawing.FontFamily.GenericSansSerif, 10, System.Drawing.FontStyle.Bold, GraphicsUnit.Pixel)
        Size = New System.Drawing.Size(93, 20)
        TabIndex = 4
        TextAlign = ContentAlignment.MiddleLeft

        ' SetChildIndex 0 brings the label to the front, above the controls already there.
        ParentForm.Controls.Add(Me)
        ParentForm.Controls.SetChildIndex(Me, 0)
    End Sub

    Public Sub OpenObj(ByVal Row As DataRow)

        BackColor = Color.White
        BorderStyle = BorderStyle.None
        ' Column 5, row 3 gives (4 * 9.3, 2 * 20) = (37.2, 40), and the Integer conversion turns
        ' this into (37, 40).
        Location = New Point((CInt(Row("Sutun")) - 1) * 9.3, (CInt(Row("Satir")) - 1) * 20)

        Names = Row("Names")
        Name = Names
        Font = New Font(System.Drawing.FontFamily.GenericSansSerif, 10, System.Drawing.FontStyle.Bold, GraphicsUnit.Pixel)
        Size = New System.Drawing.Size(CInt(Row("Karakter")) * 9.3, 20)
        TabIndex = 4
        TextAlign = ContentAlignment.MiddleLeft
        Deger = Row("Deger")
        Format = Row("Format")
        Tablo = Row("Tablo")
        ' Tip is set after Deger, so a saved "T" or "S" field shows the current date or time, not
        ' the stored text.
        Tip = Row("Tip")
        Dongu = Row("Dongu")
        ' Satir and Sutun are read-only, so the fields are filled directly.
        DSatir = Row("Satir")
        DSutun = Row("Sutun")
        Karakter = Row("Karakter")
        ' A row without a SayfaSonu column, or with a value that does not convert, leaves the
        ' label with SayfaSonu False.
        Try
            SayfaSonu = Row("SayfaSonu")
        Catch ex As Exception
            SayfaSonu = False
        End Try

        ParentForm.Controls.Add(Me)
        ParentForm.Controls.SetChildIndex(Me, 0)
    End Sub

    Private Sub EtiketTool_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
        ' The sender is this label, so the grid shows its Mobile PD properties.
        ParentProperty.SelectedObject = sender
    End Sub
    Private Sub EtiketTool_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        mdx = e.X
        mdy = e.Y
        mdb = True
    End Sub
    Private Sub EtiketTool_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If mdb Then
            ' Shifting by the offset from the press point keeps the grabbed spot under the cursor.
            Location = New Point(Me.Location.X + e.X - mdx, Me.Location.Y + e.Y - mdy)
        End If
    End Sub
    Private Sub EtiketTool_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        mdb = False

        Dim Y As Integer = 0
        Dim X As Integer = 0
        ' The quotients are Doubles rounded into Integers. X = 50 gives 50 / 9.3 = 5.38, so 5, and
        ' 9.3 * 5 = 46.5 rounds to 46, column 6; Y = 33 gives 1.65, so 2, which is y 40, row 3.
        Y = Me.Location.Y / 20
        X = Me.Location.X / 9.3
        Location = New Point(9.3 * X, 20 * Y)
        DSutun = X + 1
        DSatir = Y + 1
    End Sub

    Private Sub EtiketTool_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' The coordinates assume the fixed height of 20 pixels; the marks are 5 pixels long at
        ' each corner.
        Dim pen As Pen = New Pen(System.Drawing.Color.SteelBlue, 1)

        e.Graphics.DrawLine(pen, 0, 0, 5, 0)
        e.Graphics.DrawLine(pen, 0, 0, 0, 5)

        e.Graphics.DrawLine(pen, 0, 15, 0, 20)
        e.Graphics.DrawLine(pen, 0, 19, 5, 19)

        e.Graphics.DrawLine(pen, Size.Width - 5, 19, Size.Width, 19)
        e.Graphics.DrawLine(pen, Size.Width - 1, 19, Size.Width - 1, 15)

        e.Graphics.DrawLine(pen, Size.Width - 1, 0, Size.Width - 1, 5)
        e.Graphics.DrawLine(pen, Size.Width - 5, 0, Size.Width, 0)
        pen.Dispose()
    End Sub
End Class
