Namespace TALDEDOR.My
    ''' <summary>
    ''' Inside Namespace TALDEDOR, "My" is TALDEDOR.My, where the C# library keeps its My (default instances of the C#
    ''' forms, the images). This module hands VB's own My.MyProject.Forms on under that name, so the VB default
    ''' instances (Form1, FLOGIN, …) and My.Forms keep meaning VB's own forms.
    ''' </summary>
    <HideModuleName>
    Friend Module MyProject
        Friend ReadOnly Property Forms As Global.My.MyProject.MyForms
            Get
                Return Global.My.MyProject.Forms
            End Get
        End Property
    End Module
End Namespace
