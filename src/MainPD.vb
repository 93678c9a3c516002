Imports System.Windows.Forms
Imports System.Data
Imports System.ComponentModel

Public Class MainPD
    ''' <summary>
    ''' Holds the save and load data; it is rebuilt by Tablo before each save and cleared before
    ''' each open, so nothing carries over between files.
    ''' </summary>
    Dim Ds As New DataSet
    Private Sub MainPD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        ' Clicking the form itself shows the form's own properties in the grid.
        PropertyGrid1.SelectedObject = sender
    End Sub

    Private Sub PageView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageView1.Click
        PropertyGrid1.SelectedObject = sender
    End Sub

    Private Sub TsEtiket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsEtiket.Click
        ' Each click adds one new label. It is given the page to live on, the grid to report to
        ' and its context menu before CreateObj runs. AçToolStripMenuItem_Click repeats the same
        ' setup before OpenObj.
        EtiketTools = New EtiketTool
        EtiketTools.ParentForm = PageView1.Page
        EtiketTools.ParentProperty = PropertyGrid1
        EtiketTools.ContextMenuStrip = EtiketMenu
        EtiketTools.CreateObj()
    End Sub

    Private Sub HakkındaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HakkındaToolStripMenuItem.Click
        Dim hk As New Hakkinda
        hk.Show()
    End Sub

    Private Sub MainPD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid lists only properties that carry the "Mobile PD" category attribute; all other
        ' properties are hidden.
        PropertyGrid1.BrowsableAttributes = New AttributeCollection(New CategoryAttribute("Mobile PD"))
    End Sub

    Private Sub KaydetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KaydetToolStripMenuItem.Click
        ' An empty page is never saved; the user gets an error box instead.
        If PageView1.Page.Controls.Count > 0 Then
            Kaydet.Filter = ".xml|"
            If Kaydet.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim etiket As EtiketTool
                ' Tablo runs before the rows are added, so the file holds only the current page's
                ' controls.
                Tablo()
                For i As Integer = 0 To PageView1.Page.Controls.Count - 1
                    ' Every control on the page must be an EtiketTool; a control of any other type
                    ' fails this conversion.
                    etiket = PageView1.Page.Controls(i)
                    Ds.Tables("Design").Rows.Add()
                    ' The page size and port are written into every row. Opening a file reads them
                    ' back from the first row only.
                    Ds.Tables("Design").Rows(Ds.Tables("Design").Rows.Count - 1)("Genislik") = PageView1.Genislik
                    Ds.Tables("Design").Rows(Ds.Tables("Design").Rows.Count - 1)("Uzunluk") = PageView1.Uzunluk
                    Ds.Tables("Design").Rows(Ds.Tables("Design").Rows.Count - 1)("Port") = PageView1.Port
                    Ds.Tables("Design").Rows(Ds.Tables("Design").Rows.Count - 1)("Deger") = etiket.Deger
                    Ds.Tables("Design").Rows(Ds.Tables("Design").Rows.Count - 1)("Format") = etiket.Format
                    Ds.Tables("Design").Rows(Ds.Tables("Design").Rows.Count - 1)("Karakter") = etiket.Karakter
                    Ds.Tables("Design").Rows(Ds.Tables("Design").Rows.Count - 1)("Names") = etiket.Names
                    Ds.Tables("Design").Rows(Ds.Tables("Design").Rows.Count - 1)("Tablo") = etiket.Tablo
                    Ds.Tables("Design").Rows(Ds.Tables("Design").Rows.Count - 1)("Dongu") = etiket.Dongu
                    Ds.Tables("Design").Rows(Ds.Tables("Design").Rows.Count - 1)("Tip") = etiket.Tip
                    Ds.Tables("Design").Rows(Ds.Tables("Design").Rows.Count - 1)("Satir") = etiket.Satir
                    Ds.Tables("Design").Rows(Ds.Tables("Design").Rows.Count - 1)("Sutun") = etiket.Sutun
                    ' If either value throws, both fall back to "" and False. A SayfaTablo value
                    ' that was already written is overwritten too.
                    Try
                        Ds.Tables("Design").Rows(Ds.Tables("Design").Rows.Count - 1)("SayfaTablo") = PageView1.SayfaTablo
                        Ds.Tables("Design").Rows(Ds.Tables("Design").Rows.Count - 1)("SayfaSonu") = etiket.SayfaSonu

                    Catch ex As Exception
                        Ds.Tables("Design").Rows(Ds.Tables("Design").Rows.Count - 1)("SayfaTablo") = ""
                        Ds.Tables("Design").Rows(Ds.Tables("Design").Rows.Count - 1)("SayfaSonu") = False
                    End Try

                Next
                ' Drops the trailing "|" from the filter, so "layout" is saved as "layout.xml". A name
                ' that already ends in ".xml", such as a file picked to be overwritten, is kept.
                Dim Uzanti As String = Kaydet.Filter.Substring(0, Kaydet.Filter.Length - 1)
                If Kaydet.FileName.EndsWith(Uzanti, StringComparison.OrdinalIgnoreCase) Then Uzanti = ""
                Ds.WriteXml(Kaydet.FileName & Uzanti)
            End If
        Else
            MsgBox("Boş Döküman Kayıt Edilemez", MsgBoxStyle.Critical, "Mobil Print Design")
        End If
    End Sub
    Private Sub Tablo()
        Try
            ' The Try lets the reset go on even if clearing throws.
            Ds.Tables.Clear()
        Catch ex As Exception

        End Try
        ' Each column is added by name only, so it has the default String type. Every value is
        ' saved and read back as text.
        Ds.Tables.Add("Design")

        Ds.Tables("Design").Columns.Add("Genislik")
        Ds.Tables("Design").Columns.Add("Uzunluk")
        Ds.Tables("Design").Columns.Add("Port")
        Ds.Tables("Design").Columns.Add("Deger")
        Ds.Tables("Design").Columns.Add("Format")
        Ds.Tables("Design").Columns.Add("Karakter")
        Ds.Tables("Design").Columns.Add("Names")
        Ds.Tables("Design").Columns.Add("Tablo")
        Ds.Tables("Design").Columns.Add("Dongu")
        Ds.Tables("Design").Columns.Add("Tip")
        Ds.Tables("Design").Columns.Add("Satir")
        Ds.Tables("Design").Columns.Add("Sutun")
        Ds.Tables("Design").Columns.Add("SayfaTablo")
        Ds.Tables("Design").Columns.Add("SayfaSonu")
    End Sub
    Private Sub AçToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AçToolStripMenuItem.Click
        If Ac.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The tables and page controls are cleared before reading, so the file replaces the
            ' current design instead of merging into it.
            Ds.Tables.Clear()
            PageView1.Page.Controls.Clear()
            Ds.ReadXml(Ac.FileName)
            ' A file with no rows fails here, because row 0 does not exist.
            PageView1.Genislik = Ds.Tables("Design").Rows(0)("Genislik")
            PageView1.Uzunluk = Ds.Tables("Design").Rows(0)("Uzunluk")
            PageView1.Port = Ds.Tables("Design").Rows(0)("Port")
            ' If the file has no SayfaTablo column or holds a null there, CStr throws and the page
            ' table falls back to "".
            Try
                PageView1.SayfaTablo = CStr(Ds.Tables("Design").Rows(0)("SayfaTablo"))
            Catch ex As Exception
                PageView1.SayfaTablo = ""
            End Try
            ' Each row becomes one label. OpenObj gets the row to restore that label's saved
            ' settings.
            For Each r As DataRow In Ds.Tables("Design").Rows
                EtiketTools = New EtiketTool
                EtiketTools.ParentForm = PageView1.Page
                EtiketTools.ParentProperty = PropertyGrid1
                EtiketTools.ContextMenuStrip = EtiketMenu
                EtiketTools.OpenObj(r)
            Next
        End If

    End Sub



    Private Sub YeniDizaynToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YeniDizaynToolStripMenuItem.Click
        PageView1.Page.Controls.Clear()
        ' A new design starts at 60 by 20 on COM1, the same settings a saved file would restore
        ' through Genislik, Uzunluk and Port.
        PageView1.Genislik = 60
        PageView1.Uzunluk = 20
        PageView1.Port = "COM1"
    End Sub

    Private Sub ÇıkışToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÇıkışToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub KaldırToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KaldırToolStripMenuItem.Click
        Try
            ' The loop removes the control that is selected in the grid. It exits right after
            ' RemoveAt, so later indexes never shift under the loop. If the selection is not an
            ' EtiketTool, for example after clicking the form, the conversion throws, the Catch
            ' swallows it and nothing is removed.
            For i As Integer = 0 To PageView1.Page.Controls.Count - 1
                Dim etiket As EtiketTool = PropertyGrid1.SelectedObject
                If etiket Is PageView1.Page.Controls(i) Then
                    PageView1.Page.Controls.RemoveAt(i)
                    Exit Sub
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub
End Class
