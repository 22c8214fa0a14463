' Lists journal headers newest first and opens FEDITJURNAL from them. The three add buttons open a
' fresh editor on one journal kind and then call that kind's kodeotomatis method. EDIT opens an
' editor on the focused row's kind and copies the header into its controls before loading the
' detail grids. Each click creates a new editor instance, so several editors can be open at once.
Namespace TALDEDOR
Public Class FLISTJURNAL

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select kodejurnal, tanggal, jurnal, tipe, subjek, keterangan, D, K, kodepengguna from trjurnalheader order by tanggal desc, kodejurnal desc")
    End Sub

    Private Sub FLISTJURNAL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        data_record()
    End Sub

    ''' <summary>Opens FEDITJURNAL on the given journal (JURNAL UMUM, KAS KELUAR, KAS MASUK); its ComboBox2 change loads the types and accounts.</summary>
    Private Function BukaEditor(jurnal As String) As FEDITJURNAL
        Dim fe As New FEDITJURNAL
        fe.Show()
        fe.Focus()
        ' The kind is chosen after Show, so the editor's Load has already run. An unknown name
        ' makes FindStringExact return -1, which leaves nothing selected.
        fe.ComboBox2.SelectedIndex = fe.ComboBox2.FindStringExact(jurnal)
        Return fe
    End Function

    Private Sub brtambah_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brtambah.ItemClick
        BukaEditor("JURNAL UMUM").kodeotomatisJU()
    End Sub

    Private Sub brkasmasuk_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brkasmasuk.ItemClick
        BukaEditor("KAS MASUK").kodeotomatisKM()
    End Sub

    Private Sub brkaskeluar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brkaskeluar.ItemClick
        BukaEditor("KAS KELUAR").kodeotomatisKK()
    End Sub

    Private Sub bredit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bredit.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        ' The kind is set first so that ComboBox3 is matched against the types that ComboBox2's
        ' change loads; a tipe that is not found leaves ComboBox3 unselected.
        Dim fe As FEDITJURNAL = BukaEditor(row("jurnal").ToString())
        fe.ComboBox3.SelectedIndex = fe.ComboBox3.FindStringExact(row("tipe").ToString())
        fe.txtkodejurnal.Text = row("kodejurnal").ToString()
        ' A NULL date leaves the picker at its current value.
        If Not IsDBNull(row("tanggal")) Then fe.DateTimePicker1.Value = CDate(row("tanggal"))
        fe.ComboBox1.Text = row("subjek").ToString()
        fe.txtketerangan.Text = row("keterangan").ToString()
        bukaDB()
        ' The debit and credit details are loaded last, after the code, date, subject and
        ' description are in place.
        fe.DATARECORDD()
        fe.DATARECORDK()
    End Sub

    Private Sub brexport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brexport.ItemClick
        GridControl1.ShowRibbonPrintPreview()
    End Sub

    Private Sub brkeluar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brkeluar.ItemClick
        Me.Close()
    End Sub
End Class
End Namespace
