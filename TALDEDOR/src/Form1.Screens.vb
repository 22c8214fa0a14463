' Manages the main ribbon window's child screens and its startup settings. Child forms are opened
' through a per-type cache that reuses a live window. Each grid inside a child is restyled when
' the child opens and again whenever it is activated. Opening is gated by an owner caption check
' or a permission map that UpdateHakForms replaces wholesale. Modal dialogs and a wait screen are
' also run from here. At menu load, stock and tax settings are read from MySQL into shared
' variables, then shown in ribbon captions.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms

Namespace TALDEDOR
Partial Public Class Form1
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Public WithEvents ribbonControl As DevExpress.XtraBars.Ribbon.RibbonControl

    ' ===========================================
    ' ===== MDI Child Reuse + Tab Handling ======
    ' ==========================================
    Private ReadOnly _mdiCache As New Dictionary(Of String, Form)(StringComparer.Ordinal)

    ''' <summary>
    ''' A second call for the same type while its window is still open returns that same object and
    ''' only brings it forward. After the user closes it, the FormClosed handler drops the key, so
    ''' the next call goes through DefaultInstance again.
    ''' </summary>
    Public Shadows Function ShowMdi(Of T As {Form, New})(Optional bringToFront As Boolean = True) As T
        Dim typename As String = GetType(T).FullName

        Dim existing As Form = Nothing
        ' A cached form that was disposed without its key being removed fails this test. It then
        ' falls through and is replaced by a fresh entry.
        If _mdiCache.TryGetValue(typename, existing) AndAlso existing IsNot Nothing AndAlso Not existing.IsDisposed Then
            If existing.MdiParent Is Nothing Then existing.MdiParent = Me
            NormalizeListFormGridNavigator(existing)

            If bringToFront Then
                existing.BringToFront()
                existing.Activate()
            End If
            Return DirectCast(existing, T)
        End If

        Dim w As T = DefaultInstance(Of T)()
        ' The form is cached before Show, so a call made while it is loading already finds it.
        _mdiCache(typename) = w

        w.MdiParent = Me
        AddHandler w.FormClosed,
        Sub(sender As Object,
            e As FormClosedEventArgs)
            Dim f = TryCast(sender, Form)
            ' The key comes from the captured type name, not from the closing form, so the entry
            ' is removed by type.
            If f IsNot Nothing Then _mdiCache.Remove(typename)
        End Sub

        ' Styling is applied before Show, so the first paint already has the reduced navigator and
        ' row colors.
        NormalizeListFormGridNavigator(w)
        w.Show()
        w.Focus()

        Return w
    End Function

    ''' <summary>
    ''' Walks every control under the form. Each GridControl gets an embedded navigator that shows
    ''' only its "{0} dari {1}" text, with all eleven buttons hidden. Each GridView in its view
    ''' collection gets alternating row colors; other view kinds are skipped. Repeating the call
    ''' only reapplies the same settings, so calling it on every activation is harmless. Any
    ''' exception stops the walk silently.
    ''' </summary>
    Private Sub NormalizeListFormGridNavigator(targetForm As Form)
        If targetForm Is Nothing OrElse targetForm.IsDisposed Then Exit Sub
        Try
            ' Controls are visited depth-first. Order does not matter because each grid is styled on
            ' its own.
            Dim pending As New Stack(Of Control)
            pending.Push(targetForm)

            While pending.Count > 0
                Dim current As Control = pending.Pop()

                Dim grid = TryCast(current, DevExpress.XtraGrid.GridControl)
                If grid IsNot Nothing Then
                    grid.UseEmbeddedNavigator = True
                    grid.EmbeddedNavigator.TextStringFormat = "{0} dari {1}"

                    With grid.EmbeddedNavigator.Buttons
                        .First.Visible = False
                        .Prev.Visible = False
                        .PrevPage.Visible = False
                        .Next.Visible = False
                        .NextPage.Visible = False
                        .Last.Visible = False
                        .Append.Visible = False
                        .Remove.Visible = False
                        .Edit.Visible = False
                        .EndEdit.Visible = False
                        .CancelEdit.Visible = False
                    End With

                    Dim colorCekList As Color = Color.FromArgb(241, 241, 236)
                    Dim colorBC As Color = Color.FromArgb(228, 234, 224)

                    ' ViewCollection holds the grid's main view and any detail views, so those are
                    ' colored too.
                    For Each v As DevExpress.XtraGrid.Views.Base.BaseView In grid.ViewCollection
                        Dim gv = TryCast(v, DevExpress.XtraGrid.Views.Grid.GridView)
                        If gv Is Nothing Then Continue For

                        gv.OptionsView.EnableAppearanceEvenRow = True
                        gv.OptionsView.EnableAppearanceOddRow = True
                        gv.Appearance.EvenRow.Options.UseBackColor = True
                        gv.Appearance.OddRow.Options.UseBackColor = True
                        gv.Appearance.EvenRow.BackColor = colorCekList
                        gv.Appearance.OddRow.BackColor = colorBC
                    Next
                End If

                ' Children are pushed after the current control is styled, so grids nested inside
                ' other containers are reached as well.
                For Each child As Control In current.Controls
                    pending.Push(child)
                Next
            End While
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' bacacek and cekppn each open and close the database themselves before the account setup
    ''' loads. The PPN caption uses the "N" format, so 11 becomes "11.00 %" under an en-US culture.
    ''' </summary>
    Private Sub LoadGlobalVariablesOnMenuLoad()
        bacacek()
        cekppn()
        Koneksi.LoadSetupAkunGlobal()

        With Me
            .BRPPN.Caption = Format(Koneksi.dasarppn, "N") & " %"
            .BRMETODEPPN.Caption = "( " & Koneksi.metodeppn & " )"
        End With
    End Sub

    Private Sub Form1_MdiChildActivate(sender As Object, e As EventArgs) Handles Me.MdiChildActivate
        Try
            ' Covers children activated without going through ShowMdi, so their grids get the same
            ' styling.
            NormalizeListFormGridNavigator(Me.ActiveMdiChild)
        Catch : End Try
    End Sub

    ' ==============================
    ' ==== Dialog / Modal Helper ===
    ' ==============================
    Public Function ShowDlg(Of T As {Form, New})(Optional initAction As Action(Of T) = Nothing) As DialogResult
        ' initAction runs before ShowDialog, so its settings are in place before the dialog loads.
        ' The form is disposed once the modal result has been returned.
        Using w As T = DefaultInstance(Of T)()
            If initAction IsNot Nothing Then initAction(w)
            Return w.ShowDialog(Me)
        End Using
    End Function

    ''' <summary>
    ''' The form's default instance (VB's My.Forms, or the C# library's), so the screen shown is the very one its
    ''' editors refresh and its dialogs read; a new one for a form that has none.
    ''' </summary>
    Private Function DefaultInstance(Of T As {Form, New})() As T
        ' A property is used only if its type is exactly T, so a same-named form of another type
        ' is never returned. The second lookup reads a shared property; because throwOnError is
        ' True, it throws if that type cannot be loaded. New T is reached only when both lookups
        ' find no matching property.
        Dim p = GetType(Global.My.MyProject.MyForms).GetProperty(GetType(T).Name)
        If p IsNot Nothing AndAlso p.PropertyType Is GetType(T) Then Return DirectCast(p.GetValue(My.Forms), T)
        p = Type.GetType("TALDEDOR.My.MyProject+Forms, TALDEDOR.Forms", True).GetProperty(GetType(T).Name)
        If p IsNot Nothing AndAlso p.PropertyType Is GetType(T) Then Return DirectCast(p.GetValue(Nothing), T)
        Return New T()
    End Function

    ' =========================
    ' ==== Wait / Splash =====
    ' =========================
    Public Sub WithWait(ByVal action As Action)
        ' Failures to show or close the wait form are ignored. Close runs in Finally, so the wait
        ' form is closed even when the action throws, and that exception still propagates.
        If action Is Nothing Then Exit Sub
        Try
            Try
                WaitForm1.Show()
            Catch
            End Try
            action()
        Finally
            Try
                WaitForm1.Close()
            Catch
            End Try
        End Try
    End Sub

    ' ====================================
    ' ===== LEVEL AKSES - SHOW MDI =====
    ' ====================================
    Private _hakForms As Dictionary(Of String, Boolean) =
        New Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' An OWNER caption, trimmed and compared without case, bypasses the map. Otherwise the name
    ''' must be present with a true value; an absent name is denied with a message. onReady also
    ''' runs on a reused window.
    ''' </summary>
    Public Function OpenIfAllowed(Of T As {Form, New})(ByVal namaForm As String,
                                                       Optional bringToFront As Boolean = True,
                                                       Optional onReady As Action(Of T) = Nothing) As Boolean
        If String.Equals(If(HAKAKSES.Caption, "").Trim(), "OWNER", StringComparison.OrdinalIgnoreCase) Then
            Dim frmOwner = Me.ShowMdi(Of T)(bringToFront)
            If onReady IsNot Nothing Then onReady(frmOwner)
            Return True
        End If

        Dim allowed As Boolean
        If _hakForms IsNot Nothing AndAlso _hakForms.TryGetValue(namaForm, allowed) AndAlso allowed Then
            Dim frm = Me.ShowMdi(Of T)(bringToFront)
            If onReady IsNot Nothing Then onReady(frm)
            Return True
        End If

        Koneksi.MsgBox($"Akses ke '{namaForm}' tidak diizinkan.", MsgBoxStyle.Exclamation, Nothing)
        Return False
    End Function

    ''' <summary>
    ''' The map is replaced rather than merged, and only the value 1 grants access. For example,
    ''' {"A":1, "B":2} allows A and denies B.
    ''' </summary>
    Public Sub UpdateHakForms(map As Dictionary(Of String, Integer))
        _hakForms = New Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)
        For Each kv In map
            _hakForms(kv.Key) = (kv.Value = 1)
        Next
    End Sub

    ''' <summary>
    ''' Enabled and Visibility are set on the item itself. Every ribbon group link that points at
    ''' the item is then shown or hidden to match. Errors during that walk are ignored.
    ''' </summary>
    Private Sub SetBarAccess(item As DevExpress.XtraBars.BarItem, allowed As Boolean)
        If item Is Nothing Then Exit Sub

        Dim b As DevExpress.XtraBars.BarButtonItem = TryCast(item, DevExpress.XtraBars.BarButtonItem)
        If b IsNot Nothing Then
            b.Enabled = allowed
            b.Visibility = If(allowed, DevExpress.XtraBars.BarItemVisibility.Always,
                                        DevExpress.XtraBars.BarItemVisibility.Never)
        Else
            item.Enabled = allowed
            item.Visibility = If(allowed, DevExpress.XtraBars.BarItemVisibility.Always,
                                             DevExpress.XtraBars.BarItemVisibility.Never)
        End If

        Try
            For Each rp As DevExpress.XtraBars.Ribbon.RibbonPage In ribbonControl.Pages
                For Each grp As DevExpress.XtraBars.Ribbon.RibbonPageGroup In rp.Groups
                    For Each link As DevExpress.XtraBars.BarItemLink In grp.ItemLinks
                        If link IsNot Nothing AndAlso link.Item Is item Then
                            link.Visible = allowed
                        End If
                    Next
                Next
            Next
        Catch
        End Try
    End Sub

    Private Sub SetRibbonPageAccess(page As DevExpress.XtraBars.Ribbon.RibbonPage, allowed As Boolean)
        If page Is Nothing Then Exit Sub
        page.Visible = allowed
    End Sub

    ''' <summary>
    ''' The first non-blank name, after trimming, that exists in hak decides the result; later names
    ''' are not checked. With names ("A","B") and hak A=0, B=1, the result is False. When no name is
    ''' found, the result is False.
    ''' </summary>
    Private Function IsAllowedForm(hak As Dictionary(Of String, Integer), ParamArray names() As String) As Boolean
        If hak Is Nothing OrElse names Is Nothing Then Return False
        For Each n In names
            If String.IsNullOrWhiteSpace(n) Then Continue For
            Dim v As Integer
            If hak.TryGetValue(n.Trim(), v) Then Return (v = 1)
        Next
        Return False
    End Function

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        DevExpress.XtraBars.Helpers.SkinHelper.InitSkinGallery(rgbiSkins)

    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        WAKTU.Caption = Format(Now, "HH:mm:ss")
    End Sub
    ''' <summary>
    ''' The hilangkan_close bits are added to the window class style when the handle is created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim myCp As CreateParams = MyBase.CreateParams
            myCp.ClassStyle = myCp.ClassStyle Or hilangkan_close
            Return myCp
        End Get
    End Property
    ''' <summary>
    ''' Creates msppn if it is missing, then reads one row. The method text is trimmed and
    ''' uppercased; "EXCLUSIVE" becomes "EKSCLUSIVE", and any other unknown value becomes
    ''' "INCLUSIVE". For example, " exclusive " ends as "EKSCLUSIVE". With no row, dasarppn and
    ''' metodeppn keep their earlier values. Errors are shown in a popup, and the early Return still
    ''' runs the Finally block.
    ''' </summary>
    Public Sub cekppn()
        Try
            Call bukaDB()

            Using cmd As New MySql.Data.MySqlClient.MySqlCommand("CREATE TABLE IF NOT EXISTS msppn (id int(11) NOT NULL, ppn decimal(18,2) NULL DEFAULT 0, metodeppn varchar(20) NULL DEFAULT 'INCLUSIVE', PRIMARY KEY (id)) ENGINE=InnoDB", sqlConnection)
                cmd.ExecuteNonQuery()
            End Using

            Dim sqlSelect As String = "SELECT IFNULL(ppn,0) AS PPN, IFNULL(metodeppn,'INCLUSIVE') AS metodeppn FROM msppn LIMIT 1"
            Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sqlSelect, sqlConnection)
                Using rd As MySql.Data.MySqlClient.MySqlDataReader = cmd.ExecuteReader
                    If rd.Read Then
                        dasarppn = If(IsDBNull(rd("PPN")), 0D, CDec(rd("PPN")))
                        Dim metode As String = If(IsDBNull(rd("metodeppn")), "INCLUSIVE", CStr(rd("metodeppn")))
                        metode = metode.Trim().ToUpperInvariant()
                        If metode = "EXCLUSIVE" Then metode = "EKSCLUSIVE"
                        If metode <> "INCLUSIVE" AndAlso metode <> "EKSCLUSIVE" Then metode = "INCLUSIVE"
                        metodeppn = metode
                    End If
                End Using
            End Using

            Return

        Catch ex As Exception
            PopupHelper.Show(ex.Message)

        Finally
            Call TutupDB()
        End Try
    End Sub

    Public Sub bacacek()
        ' These are reset first, so a missing row or a failed query leaves "0". A failure partway
        ' through the rows keeps the values already read.
        cek1 = "0" : cek2 = "0" : cek3 = "0"

        Try
            Call bukaDB()

            Dim sqlSelect As String = "SELECT id, status " &
                                      "FROM mssettingstock " &
                                      "WHERE id IN (1,2,3)"
            Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sqlSelect, sqlConnection)
                Using rd As MySql.Data.MySqlClient.MySqlDataReader = cmd.ExecuteReader
                    Do While rd.Read
                        Dim id As Integer = CInt(rd("id"))
                        Dim val As String = If(IsDBNull(rd("status")), "0", CStr(rd("status")))
                        ' Only ids 1 to 3 are selected; a NULL status is stored as "0".
                        Select Case id
                            Case 1 : cek1 = val
                            Case 2 : cek2 = val
                            Case 3 : cek3 = val
                        End Select
                    Loop
                End Using
            End Using

        Catch
        Finally
            ' The database is closed on every path, including a swallowed error.
            Call TutupDB()
        End Try
    End Sub

End Class
End Namespace
