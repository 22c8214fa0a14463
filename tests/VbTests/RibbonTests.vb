' UI tests that drive the main form's ribbon, logged in as ADMIN. The first test clicks each
' savings-and-loan ribbon item twice and counts the live MDI children of the expected type. The
' second checks that saving a savings type from the editor dialog updates both the grid of the
' list that opened it and the database row.
Namespace TALDEDOR
''' <summary>Every ribbon item reaches its screen, one instance per screen.</summary>
<TestFixture>
Public Class RibbonTests

    <Test>
    Public Sub JoinedItemsOpenTheirScreensOnce()
        Login("ADMIN", "admin")
        Dim f = MainForm()
        ' Each ribbon item is mapped to the exact form type it must open; BRRTP maps to LISTRTP, a
        ' type the sales tests open too.
        Dim items As New Dictionary(Of DevExpress.XtraBars.BarItem, Type) From {
            {f.BRANGGOTA, GetType(FLISTANGGOTA)}, {f.BRVOUCHER, GetType(FLISTVOUCHER)}, {f.BRSIMPANAN, GetType(FLISTSIMPANAN)},
            {f.BRSIMPANANANGGOTA, GetType(FLISTSIMPANANANGGOTA)}, {f.BRTARIKKAN, GetType(FLISTTARIKKAN)},
            {f.BRJENISSIMPANAN, GetType(FLISTJENISSIMPANAN)}, {f.BRHITUNGBUNGA, GetType(FLISTHITUNGBUNGA)},
            {f.BRPINJAMAN, GetType(FLISTIPUTPINJAMAN)}, {f.BRANGSURANJATUHTEMPO, GetType(FLISTPIUTANGPINJAMAN)},
            {f.BRHITUNGDENDA, GetType(FLISTPERHITUNGANDENDA)}, {f.BRPEMBAYARANANGSURAN, GetType(FLISTPEMBAYARANANGSURAN)},
            {f.BRPEMBAYARANDENDA, GetType(FLISTPEMBAYARANDENDA)}, {f.BRLPRSIMPANPINJAM, GetType(FFILTERLAPORANSIMPANPINJAM)},
            {f.BRRTP, GetType(LISTRTP)}}
        For Each kv In items
            Click(kv.Key)
            ' The second click on the same item must bring back the open screen rather than add a
            ' second one, so the count below catches duplicates.
            Click(kv.Key)
            ' Disposed forms are excluded so that a screen closed in an earlier pass does not
            ' count.
            Dim open = f.MdiChildren.Where(Function(c) c.GetType() Is kv.Value AndAlso Not c.IsDisposed).ToList()
            Assert.That(open.Count, [Is].EqualTo(1), kv.Value.Name)
            ' The screen is closed so only the next item's screen is left to count.
            open(0).Close()
        Next
    End Sub

    <Test>
    Public Sub AnEditorsSaveRefreshesTheListTheRibbonOpened()
        Login("ADMIN", "admin")
        Click(MainForm().BRJENISSIMPANAN)
        Dim list = Opened(Of FLISTJENISSIMPANAN)()
        Dim kode As String = Nothing
        ' The handler is registered before BTNTAMBAH is clicked, because the editor is shown as a
        ' dialog and blocks until it is closed. The code read from txtkodesupplier is the key used
        ' in the database check at the end.
        WhenDialog(Of FLISTEDITJENISSIMPANAN)(
            Sub(ed)
                kode = ed.txtkodesupplier.Text
                ed.txtnamasupplier.Text = "SIMPANAN UJI RIBBON"
                ed.TextBox1.Text = "10000"
                ed.TextBox2.Text = "1"
                ed.lookupakun.ItemIndex = 0
                ed.btnsimpan.PerformClick()
            End Sub)
        list.BTNTAMBAH.PerformClick()
        Pump()
        ' Every grid row's jenissimpanan value is read, so the new name can sit on any row.
        Dim shown = Enumerable.Range(0, list.GridView1.RowCount).Select(Function(i) CStr(list.GridView1.GetRowCellValue(i, "jenissimpanan")))
        Assert.That(shown, Has.Member("SIMPANAN UJI RIBBON"))
        Assert.That(Scalar("select jenissimpanan from msjenissimpanan where kodejenissimpanan=@p0", kode), [Is].EqualTo("SIMPANAN UJI RIBBON"))
    End Sub
End Class
End Namespace
