' Tests the master-data lists, the payment form's customer picker, user accounts and access rights
' by clicking the main window's ribbon and the screens' bar items through the harness, then
' comparing what the screens show with counts and rows read straight from the database. Rows a
' test depends on are deleted and inserted first, so it can run again on the same database. Edit
' screens shown modally are answered by WhenDialog actions registered before the click that opens
' them, and the Fokus and Pilih helpers pick grid rows by a column's value.
Imports System.Reflection
Imports DevExpress.XtraGrid.Views.Grid

Namespace TALDEDOR
''' <summary>Master data and administration screens: from login and the ribbon.</summary>
<TestFixture>
Public Class MastersTests

    <Test>
    Public Sub EachListShowsItsRows()
        ' One history row is added so the history list is never empty, which the count check below
        ' requires.
        Query("insert into xyz (kodepengguna, namapengguna, kodetransaksi, status, tanggal) values ('ADMIN','ADMIN','MST-H1','EDIT MST-H1', now())")
        Login("ADMIN", "admin")
        Dim f = MainForm()
        ' Each entry pairs a ribbon item, the MDI child type it should open and a query counting
        ' the rows that screen should list.
        Dim lists As New List(Of Tuple(Of DevExpress.XtraBars.BarButtonItem, Type, String)) From {
            Tuple.Create(f.BRMERK, GetType(FLISTMERK), "select count(distinct merk) from msbarang where dlt='0'"),
            Tuple.Create(f.BRKATEGORI, GetType(FLISTKATEGORI), "select count(distinct kategori) from msbarang where dlt='0'"),
            Tuple.Create(f.BRBARANG, GetType(FLISTBARANG), "select count(*) from msbarang where dlt='0'"),
            Tuple.Create(f.BRBARCODE, GetType(FPREVIEWDATABARANG), "select count(*) from msbarang where dlt='0'"),
            Tuple.Create(f.BRSUPPLIER, GetType(FLISTSUPPLIER), "select count(*) from mssupplier where dlt='0'"),
            Tuple.Create(f.BRPELANGGAN, GetType(FLISTPELANGGAN), "select count(*) from mspelanggan where dlt='0'"),
            Tuple.Create(f.BRPENITIP, GetType(FLISTPENITIP), "select count(*) from mspenitip where dlt='0'"),
            Tuple.Create(f.BRJALURSALES, GetType(FLISTJALURSALES), "select count(*) from (select kodejalur from mssales union select jalursales from mspelanggan where dlt='0') a where kodejalur <> ''"),
            Tuple.Create(f.BRRUTESALES, GetType(FLISTRUTESALES), "select count(*) from msrutesales where dlt='0'"),
            Tuple.Create(f.BRSALES, GetType(FLISTSALESMAN), "select count(*) from mssales"),
            Tuple.Create(f.BRKARYAWAN, GetType(FLISTKARYAWAN), "select count(*) from mskaryawan where dlt='0'"),
            Tuple.Create(f.BRPROJECT, GetType(FListProyek), "select count(*) from msproyek where dlt='0'"),
            Tuple.Create(f.BRDIVISI, GetType(FLISTDIVISI), "select count(*) from msdivisi"),
            Tuple.Create(f.BRTINGKATHARGA, GetType(FLISTHARGA), "select count(*) from mstingkatharga where dlt='0'"),
            Tuple.Create(f.BRJENISOUTLET, GetType(FLISTJENISOUTLET), "select count(*) from msjenisoutlet where dlt='0'"),
            Tuple.Create(f.BRGUDANG, GetType(FLISTLOKASI), "select count(*) from mslokasi where dlt='0'"),
            Tuple.Create(f.BRPROMOSI, GetType(FLISTPROMO), "select count(*) from mspromo where dlt='0'"),
            Tuple.Create(f.BRPENGGUNA, GetType(FLISTPENGGUNA), "select count(*) from mspengguna where dlt='0'"),
            Tuple.Create(f.BarButtonItem3, GetType(FHISTORY), "select count(*) from xyz")}
        For Each l In lists
            Click(l.Item1)
            ' SingleOrDefault throws when two visible screens of the type are open, so each screen
            ' is closed before the next click.
            Dim screen = f.MdiChildren.SingleOrDefault(Function(c) c.GetType() Is l.Item2 AndAlso c.Visible)
            Assert.That(screen, [Is].Not.Null, l.Item2.Name)
            ' Read by reflection because the form type is only known at run time; VB exposes
            ' WithEvents control fields as properties, hence GetProperty.
            Dim view = CType(l.Item2.GetProperty("GridView1", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(screen), GridView)
            Dim rows = CInt(Scalar(l.Item3))
            ' A positive count keeps the next equality from passing on two empty results.
            Assert.That(rows, [Is].GreaterThan(0), l.Item2.Name)
            Assert.That(view.RowCount, [Is].EqualTo(rows), l.Item2.Name)
            screen.Close()
        Next
        ' Once every list has loaded, no wait form may remain visible.
        Assert.That(Application.OpenForms.OfType(Of WaitForm1)().Any(Function(w) w.Visible), [Is].False)
    End Sub

    <Test>
    Public Sub CustomerPickerWritesTheCustomerIntoThePaymentForm()
        ' Deleting first lets the insert succeed on repeated runs.
        Query("delete from mspelanggan where kodepelanggan='CMST01'")
        Query("insert into mspelanggan (kodepelanggan, namapelanggan, alamat, telp, jalursales, kodetingkat, limithari) values ('CMST01','PELANGGAN MASTERS','','','J001','T00001',0)")
        Login("ADMIN", "admin")
        Dim kode = "", nama = "", pickerOpen = True
        ' The actions run after the dialog's own events, so the message boxes they raise are answered.
        WhenDialog(Of FKASIR2)(Sub(k) k.BeginInvoke(New MethodInvoker(
            Sub()
                k.SimpleButton1.PerformClick()
                Pump()
                Dim bayar = Opened(Of FPENGEMBALIAN)()
                ' Button1 on the payment form opens the customer list.
                bayar.Button1.PerformClick()
                Pump()
                Dim picker = Opened(Of FLISTPELANGGAN)()
                ' Double-clicking the customer's row chooses it; the picker should then fill code
                ' and name into the payment form and close.
                Pilih(picker.GridView1, "kodepelanggan", "CMST01")
                Pump()
                kode = bayar.txtkdpelanggan.Text
                nama = bayar.lblnamapelanggan.Text
                pickerOpen = picker.Visible AndAlso Not picker.IsDisposed
                bayar.Close()
                ' Closing the cashier ends its modal loop, so the ribbon click returns and the
                ' captured values can be asserted.
                k.Close()
            End Sub)))
        Click(MainForm().BRKASIR)
        Assert.That(kode, [Is].EqualTo("CMST01"))
        Assert.That(nama, [Is].EqualTo("PELANGGAN MASTERS"))
        Assert.That(pickerOpen, [Is].False)
    End Sub

    <Test>
    Public Sub AUserAddedInTheListLogsInWithTheSavedPassword()
        ' Both codes are deleted so the adds below start from no such users.
        Query("delete from mspengguna where kodepengguna in ('MSTUSR','MSTUS2')")
        Login("ADMIN", "admin")
        Click(MainForm().BRPENGGUNA)
        Dim list = Opened(Of FLISTPENGGUNA)()
        Simpan(list.brtambah, Sub(e) Isi(e, "MSTUSR", "MSTUSR", "rahasia1"))
        ' A stored value beginning with "$2" is a bcrypt-style hash, so the password is not kept
        ' as typed.
        Assert.That(CStr(Scalar("select password from mspengguna where kodepengguna='MSTUSR'")), Does.StartWith("$2"))
        ' Fokus throws if no row holds MSTUSR, so this also checks that the list shows the new
        ' user.
        Fokus(list.GridView1, "kodepengguna", "MSTUSR")

        ' Another code with the same name is refused.
        Simpan(list.brtambah, Sub(e) Isi(e, "MSTUS2", "MSTUSR", "lain"))
        ' The same name under another code is refused with this message and no MSTUS2 row is
        ' written.
        Assert.That(Messages.Last(), Does.Contain("KODE ATAU NAMA PENGGUNA SUDAH DIPAKAI!"))
        Assert.That(CInt(Scalar("select count(*) from mspengguna where kodepengguna='MSTUS2'")), [Is].EqualTo(0))

        Login("MSTUSR", "rahasia1")
        Assert.That(MainForm().KODE.Caption, [Is].EqualTo("MSTUSR"))
        ' The role shown is the KASIR that Isi chose.
        Assert.That(MainForm().HAKAKSES.Caption, [Is].EqualTo("KASIR"))

        ' A changed password replaces the old one.
        Login("ADMIN", "admin")
        ' Reopened because Login closes every MDI child.
        Click(MainForm().BRPENGGUNA)
        list = Opened(Of FLISTPENGGUNA)()
        ' Focused first because bredit edits the focused user.
        Fokus(list.GridView1, "kodepengguna", "MSTUSR")
        Simpan(list.bredit, Sub(e) e.txtpassword.Text = "rahasia2")
        Login("MSTUSR", "rahasia1")
        ' The old password now fails, leaving the refusal as the newest message.
        Assert.That(Messages.Last(), Does.Contain("Nama Pengguna atau Password salah."))
        Login("MSTUSR", "rahasia2")
        Assert.That(MainForm().KODE.Caption, [Is].EqualTo("MSTUSR"))
    End Sub

    <Test>
    Public Sub AGrantedRightShowsAtTheNextLoginAndARevokedOneHides()
        ' Clears the user and its form and module rights so each run starts with none.
        Query("delete from mspengguna where kodepengguna='MSTHAK'")
        Query("delete from tr_form_akses where kodepengguna='MSTHAK'")
        Query("delete from modul_akses where kodepengguna='MSTHAK'")
        Query("insert into mspengguna (kodepengguna, namapengguna, password, hakakses, kodedivisi) values ('MSTHAK','MSTHAK','rahasia','KASIR','PUSAT')")

        ' Grants the MERK form and the DATA module; Pilih toggles a row, so passing a granted row
        ' revokes it.
        UbahHak({"MERK"}, {"DATA"})
        Assert.That(CInt(Scalar("select LIHAT from tr_form_akses where kodepengguna='MSTHAK' and FORM='MERK'")), [Is].EqualTo(1))
        Login("MSTHAK", "rahasia")
        Dim f = MainForm()
        ' Rights take effect at login: MERK shows, while KATEGORI, never granted, stays hidden.
        Assert.That(f.BRMERK.Visibility, [Is].EqualTo(DevExpress.XtraBars.BarItemVisibility.Always))
        Assert.That(f.BRKATEGORI.Visibility, [Is].EqualTo(DevExpress.XtraBars.BarItemVisibility.Never))
        Click(f.BRMERK)
        Assert.That(Opened(Of FLISTMERK)(), [Is].Not.Null)

        ' Toggling MERK again revokes it; the new login below is needed to see the change.
        UbahHak({"MERK"}, {})
        Login("MSTHAK", "rahasia")
        Assert.That(MainForm().BRMERK.Visibility, [Is].EqualTo(DevExpress.XtraBars.BarItemVisibility.Never))
        ' With the right revoked, OpenIfAllowed refuses and returns False.
        Assert.That(MainForm().OpenIfAllowed(Of FLISTMERK)("MERK"), [Is].False)
    End Sub

    ''' <summary>As ADMIN, toggles the given rights of MSTHAK in FHAKAKSES and saves.</summary>
    Private Shared Sub UbahHak(forms() As String, moduls() As String)
        Login("ADMIN", "admin")
        Click(MainForm().BRHAKAKSES)
        Dim h = Opened(Of FHAKAKSES)()
        ' Choosing the user loads its rights into both grids; the pump lets that finish before
        ' rows are toggled.
        h.lookuppengguna.EditValue = "MSTHAK"
        Pump()
        For Each n In forms
            Pilih(h.GridView1, "FORM", n)
        Next
        For Each n In moduls
            Pilih(h.GridView2, "MODUL", n)
        Next
        Click(h.brsimpan)
        Assert.That(Messages.Last(), Does.Contain("HAK AKSES TERSIMPAN"))
    End Sub

    Private Shared Sub Isi(e As FEDITPENGGUNA, kode As String, nama As String, password As String)
        e.txtkodepengguna.Text = kode
        e.txtnamapengguna.Text = nama
        e.txtpassword.Text = password
        ' Every user made through Isi gets role KASIR and division PUSAT.
        e.cbohakakses.Text = "KASIR"
        e.lookupdivisi.EditValue = "PUSAT"
    End Sub

    ''' <summary>Opens FEDITPENGGUNA by the list's bar item, fills it and presses SIMPAN (then KELUAR if it stays open).</summary>
    Private Shared Sub Simpan(item As DevExpress.XtraBars.BarItem, isi As Action(Of FEDITPENGGUNA))
        ' Registered before the click, because the edit form is modal and Click does not return
        ' until it closes.
        WhenDialog(Of FEDITPENGGUNA)(
            Sub(e)
                isi(e)
                ' Posted so the fill's events are handled first, and a message box the save raises
                ' is answered by the watcher's next tick.
                e.BeginInvoke(New MethodInvoker(Sub()
                                                    e.btnsimpan.PerformClick()
                                                    ' A refused save leaves the form open without
                                                    ' DialogResult OK; KELUAR then closes it so Click
                                                    ' returns.
                                                    If e.DialogResult <> DialogResult.OK Then e.btnkeluar.PerformClick()
                                                End Sub))
            End Sub)
        Click(item)
    End Sub

    Private Shared Sub Fokus(view As GridView, kolom As String, nilai As String)
        ' First throws when no row holds the value, failing the test at that point; cell values
        ' are compared as strings.
        view.FocusedRowHandle = Enumerable.Range(0, view.RowCount).First(Function(i) CStr(view.GetRowCellValue(i, kolom)) = nilai)
    End Sub

    ''' <summary>Focuses the row whose column holds the value and double-clicks it, as a user does.</summary>
    Private Shared Sub Pilih(view As GridView, kolom As String, nilai As String)
        Fokus(view, kolom, nilai)
        ' RaiseDoubleClick is not public, so it is called by reflection to raise the view's
        ' DoubleClick handlers without a mouse.
        GetType(DevExpress.XtraGrid.Views.Base.BaseView).GetMethod("RaiseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(view, {EventArgs.Empty})
    End Sub
End Class
End Namespace
