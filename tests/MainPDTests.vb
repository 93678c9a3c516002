Imports System.Data
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets its own instance, so each has a fresh shown MainPD and its own empty temp folder,
''' both thrown away in Dispose.
''' </summary>
Public Class MainPDTests
    Implements IDisposable

    Private ReadOnly Main As New MainPD
    ''' <summary>
    ''' A random name under the temp path, so no earlier run's files can show up in the folder
    ''' listings below.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Title of the last modal form the timer saw, so a test can tell which box or dialog a click
    ''' opened.
    ''' </summary>
    Private Answered As String

    Public Sub New()
        Directory.CreateDirectory(Folder)
        ' Mono's file dialogs start in the folder used last, and refuse a name when that folder is gone.
        Main.Kaydet.InitialDirectory = Folder
        Main.Ac.InitialDirectory = Folder
        ' Showing the form puts it in Application.OpenForms and creates its controls' handles
        ' before any test clicks them.
        Main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Dispose()
        ' Recursive, since saves leave files in the folder.
        Directory.Delete(Folder, True)
    End Sub

    ' Clicks the menu item and answers the dialog or message box that it opens as a user would: types the file name, if
    ' one is given, and presses the accept button, or closes the box. Each tick tries again until the dialog is gone.
    Private Sub ClickAndAnswer(item As ToolStripItem, Optional fileName As String = Nothing)
        ' A Windows Forms timer ticks on the UI thread, and the modal dialog's message loop keeps
        ' pumping those ticks while PerformClick waits for it to close.
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   ' Copied first because closing a form changes
                                   ' Application.OpenForms during the loop.
                                   For Each f As Form In New ArrayList(Application.OpenForms)
                                       ' Skips non-modal forms such as the main window itself.
                                       If Not f.Modal Then Continue For
                                       Answered = f.Text
                                       If fileName Is Nothing Then f.Close() : Continue For
                                       For Each c As Control In f.Controls
                                           ' Only a DropDown-style combo box accepts typed text,
                                           ' so only that one gets the name.
                                           If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then c.Text = fileName
                                       Next
                                       CType(f.AcceptButton, Button).PerformClick()
                                   Next
                               End Sub
            ' Started before the click because PerformClick does not return until the dialog is
            ' gone; disposing the timer afterwards stops later ticks.
            t.Start()
            item.PerformClick()
        End Using
    End Sub

    Private Shared Sub Raise(c As Control, name As String, e As EventArgs)
        ' Calls a protected On... method by reflection, so the control reacts as if the event had
        ' really happened, without any real mouse input.
        GetType(Control).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {e})
    End Sub

    Private Function Label(name As String) As EtiketTool
        ' Looks up the control by its Name in the page; the string indexer gives Nothing when no
        ' control has that name.
        Return Main.PageView1.Page.Controls(name)
    End Function

    <Fact>
    Public Sub Start_MyApplicationOpensMainPD()
        Dim seen As Object() = Nothing
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   t.Stop()
                                   ' Last picks the newest form, because this fixture's own MainPD
                                   ' is already open.
                                   Dim f As MainPD = Application.OpenForms.Cast(Of Form).Last()
                                   seen = {f.Text, f.DosyaToolStripMenuItem.Text, f.YardımToolStripMenuItem.Text, f.TsEtiket.Text,
                                           f.PageView1.Genislik, f.PageView1.Uzunluk, f.PageView1.Page.Size, f.PropertyGrid1.Visible}
                                   f.Close()
                               End Sub
            t.Start()
            ' Runs the application's real startup with no arguments; closing the form from the
            ' tick ends Run.
            Call New Global.MobilePD.My.MyApplication().Run({})
        End Using
        ' The expected sizes fit 9.3 px per column and 20 px per row: 60 × 9.3 = 558 and 20 × 20 =
        ' 400.
        Assert.Equal(New Object() {"Mobile PD (Mobile Print Design)", "Dosya", "Yardım", "Label", 60, 20, New Size(558, 400), True}, seen)
    End Sub

    <Fact>
    Public Sub AddLabel_NamesThemInOrderOnTop()
        Main.TsEtiket.PerformClick()
        Main.TsEtiket.PerformClick()
        Dim page As Control = Main.PageView1.Page
        ' The newest label comes first in the collection, so it sits on top.
        Assert.Equal({"Label2", "Label1"}, page.Controls.Cast(Of Control).Select(Function(c) c.Name))
        Assert.Equal(New Point(10, 10), page.Controls(0).Location)
        Assert.Same(Main.EtiketMenu, page.Controls(0).ContextMenuStrip)
    End Sub

    <Fact>
    Public Sub SelectAndEdit_ShowsTheClickedObjectAndAppliesItsProperties()
        Main.TsEtiket.PerformClick()
        Dim etiket As EtiketTool = Label("Label1")
        Raise(etiket, "OnClick", EventArgs.Empty)
        Assert.Same(etiket, Main.PropertyGrid1.SelectedObject)
        Raise(Main.PageView1.Page, "OnClick", EventArgs.Empty)
        Assert.Same(Main.PageView1, Main.PropertyGrid1.SelectedObject)
        Raise(Main, "OnClick", EventArgs.Empty)
        Assert.Same(Main, Main.PropertyGrid1.SelectedObject)

        etiket.Karakter = 3
        ' Same scale as the page: 3 × 9.3 = 27.9, rounded to 28.
        Assert.Equal(28, etiket.Width)
        etiket.Tip = "T"
        Assert.Equal(Now.ToShortDateString, etiket.Text)

        Main.PageView1.Genislik = 80
        Main.PageView1.Uzunluk = 10
        Assert.Equal(New Size(744, 200), Main.PageView1.Page.Size)
        ' The control is under 824 px wide, so the page's centred offset would leave no room for the row numbers.
        Assert.Equal(New Point(40, Main.PageView1.Height \ 2 - 100), Main.PageView1.Page.Location)
    End Sub

    <Fact>
    Public Sub MoveLabel_SnapsToTheNearestCell()
        Main.TsEtiket.PerformClick()
        Dim etiket As EtiketTool = Label("Label1")
        Raise(etiket, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        ' The drag offset (23, 25) from the press at (5, 5) moves the label from (10, 10) to (33,
        ' 35).
        Raise(etiket, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 28, 30, 0))
        Assert.Equal(New Point(33, 35), etiket.Location)
        Raise(etiket, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 28, 30, 0))
        ' On release it snaps: 33 / 9.3 ≈ 3.5 rounds to column 4 (x 37), and 35 / 20 = 1.75 rounds
        ' to row 2 (y 40), reported one-based as Satir 3, Sutun 5.
        Assert.Equal(New Point(37, 40), etiket.Location)
        Assert.Equal({"3", "5"}, {etiket.Satir, etiket.Sutun})
    End Sub

    <Fact>
    Public Sub RemoveLabel_RemovesOnlyTheSelectedOne()
        Main.TsEtiket.PerformClick()
        Main.TsEtiket.PerformClick()
        Raise(Label("Label1"), "OnClick", EventArgs.Empty)
        Main.KaldırToolStripMenuItem.PerformClick()
        Assert.Equal({"Label2"}, Main.PageView1.Page.Controls.Cast(Of Control).Select(Function(c) c.Name))
        Label("Label2").Names = "Musteri"
        ' Setting Names leaves the control's Name as Label2, so the lookup still finds it, and
        ' removal follows the selection.
        Raise(Label("Label2"), "OnClick", EventArgs.Empty)
        Main.KaldırToolStripMenuItem.PerformClick()
        Assert.Equal(0, Main.PageView1.Page.Controls.Count)
    End Sub

    <Fact>
    Public Sub Save_WritesOneDesignRowALabel_AndRefusesAnEmptyPage()
        ' With no name the box is just closed; an empty page only warns and writes nothing.
        ClickAndAnswer(Main.KaydetToolStripMenuItem)
        Assert.Equal("Mobil Print Design", Answered)
        Assert.Empty(Directory.GetFiles(Folder))

        Main.TsEtiket.PerformClick()
        Main.TsEtiket.PerformClick()
        Label("Label1").Karakter = 3
        Label("Label1").Deger = "Ad"
        Main.PageView1.SayfaTablo = "Musteri"
        ' No extension is given, and the file appears as layout.xml.
        ClickAndAnswer(Main.KaydetToolStripMenuItem, Path.Combine(Folder, "layout"))

        Dim ds As New DataSet
        ds.ReadXml(Path.Combine(Folder, "layout.xml"))
        Dim rows = ds.Tables("Design").Rows
        Assert.Equal(2, rows.Count)
        ' Row 1 is Label1 because rows follow control order, newest first; the page's width,
        ' height, port and SayfaTablo repeat on every row.
        Assert.Equal({"60", "20", "COM1", "Ad", "", "3", "Label1", "", "False", "K", "0", "0", "Musteri", "False"}, rows(1).ItemArray)

        ' A name already ending in .xml is not given a second extension.
        ClickAndAnswer(Main.KaydetToolStripMenuItem, Path.Combine(Folder, "copy.xml"))
        Assert.True(File.Exists(Path.Combine(Folder, "copy.xml")))
    End Sub

    <Fact>
    Public Sub Open_PutsEachLabelBack_AndDefaultsAMissingSayfaTabloAndSayfaSonu()
        ' Builds one design row; the given elements are spliced in last so the SayfaTablo and
        ' SayfaSonu columns can be left out.
        Dim layout = Function(sayfa As XElement()) <NewDataSet><Design><Genislik>40</Genislik><Uzunluk>10</Uzunluk><Port>COM3</Port>
                                                       <Deger>Ad</Deger><Format>x</Format><Karakter>3</Karakter><Names>Label1</Names><Tablo>T</Tablo>
                                                       <Dongu>True</Dongu><Tip>K</Tip><Satir>3</Satir><Sutun>5</Sutun><%= sayfa %></Design></NewDataSet>
        Dim file As String = Path.Combine(Folder, "layout.xml")
        layout({<SayfaTablo>Musteri</SayfaTablo>, <SayfaSonu>True</SayfaSonu>}).Save(file)
        ClickAndAnswer(Main.AçToolStripMenuItem, file)
        Dim etiket As EtiketTool = Label("Label1")
        Assert.Equal(New Object() {40, 10, "COM3", "Musteri", New Size(372, 200)},
                     {Main.PageView1.Genislik, Main.PageView1.Uzunluk, Main.PageView1.Port, Main.PageView1.SayfaTablo, Main.PageView1.Page.Size})
        ' Satir 3, Sutun 5 and Karakter 3 give the same cell and width as the drag test.
        Assert.Equal(New Object() {New Rectangle(37, 40, 28, 20), "3", "5", "Ad", "x", 3, "T", True, True},
                     {etiket.Bounds, etiket.Satir, etiket.Sutun, etiket.Deger, etiket.Format, etiket.Karakter, etiket.Tablo, etiket.Dongu, etiket.SayfaSonu})

        layout({}).Save(file)
        ClickAndAnswer(Main.AçToolStripMenuItem, file)
        Assert.Equal("", Main.PageView1.SayfaTablo)
        Assert.False(Label("Label1").SayfaSonu)
        ' Opening replaces the labels rather than adding to them.
        Assert.Equal(1, Main.PageView1.Page.Controls.Count)
    End Sub

    <Fact>
    Public Sub NewDesign_EmptiesThePageAndSetsItsDefaultsBack()
        Main.TsEtiket.PerformClick()
        Main.PageView1.Genislik = 80
        Main.PageView1.Uzunluk = 10
        Main.PageView1.Port = "COM3"
        Main.YeniDizaynToolStripMenuItem.PerformClick()
        Assert.Equal(New Object() {0, 60, 20, "COM1", New Size(558, 400)},
                     {Main.PageView1.Page.Controls.Count, Main.PageView1.Genislik, Main.PageView1.Uzunluk, Main.PageView1.Port, Main.PageView1.Page.Size})
    End Sub

    <Fact>
    Public Sub About_OpensHakkinda()
        Main.HakkındaToolStripMenuItem.PerformClick()
        ' PerformClick has already returned, so the About form is open without blocking, and
        ' exactly one is listed.
        Dim about As Form = Application.OpenForms.OfType(Of Hakkinda).Single()
        about.Close()
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheMainWindow()
        Main.ÇıkışToolStripMenuItem.PerformClick()
        Assert.True(Main.IsDisposed)
    End Sub
End Class
