' Two flat action buttons share one base. The base maps Caption, BorderColorFix and TextColorFix
' straight onto Text, the flat border colour and ForeColor, so either name reads and writes the
' same value. The save button adds nothing to the base. The exit button asks for confirmation,
' then runs the normal click handling and closes the form that hosts it.
Namespace TALDEDOR
''' <summary>The flat SIMPAN/KELUAR buttons of FSETUPAKUNTRANSAKSI. The glyph and icon settings are kept for the designer.</summary>
Public MustInherit Class FixedActionButtonBase
    Inherits Button

    Public Enum FixedIconKind
        CloseX
        Save
    End Enum

    Public Sub New()
        ' FlatAppearance.BorderColor, behind BorderColorFix, is drawn only when the button is in
        ' flat style.
        FlatStyle = FlatStyle.Flat
    End Sub

    Public Property Caption As String
        Get
            Return Text
        End Get
        Set(value As String)
            Text = value
        End Set
    End Property

    Public Property BorderColorFix As Color
        Get
            Return FlatAppearance.BorderColor
        End Get
        Set(value As Color)
            FlatAppearance.BorderColor = value
        End Set
    End Property

    Public Property TextColorFix As Color
        Get
            Return ForeColor
        End Get
        Set(value As Color)
            ForeColor = value
        End Set
    End Property

    Public Property Glyph As String = ""
    Public Property GlyphBackColor As Color
    Public Property GlyphColor As Color
    Public Property IconBorderColorFix As Color
    Public Property IconKind As FixedIconKind
End Class

Public Class BtnSimpanFix
    Inherits FixedActionButtonBase
End Class

''' <summary>Asks ConfirmMessage (Yes/No) and, on Yes, raises Click and closes its form.</summary>
Public Class BtnKeluarFix
    Inherits FixedActionButtonBase

    Public Property ConfirmMessage As String = ""
    Public Property ConfirmTitle As String = ""

    Protected Overrides Sub OnClick(e As EventArgs)
        ' An empty ConfirmMessage skips the question. Any answer other than Yes returns before the
        ' Click handlers run, so the form stays open.
        If ConfirmMessage <> "" AndAlso MsgBox(ConfirmMessage, MsgBoxStyle.YesNo, ConfirmTitle) <> MsgBoxResult.Yes Then Return
        MyBase.OnClick(e)
        Dim f As Form = FindForm()
        ' The Click handlers run first and may already have closed the form, so a disposed form is
        ' not closed a second time.
        If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Close()
    End Sub
End Class
End Namespace
