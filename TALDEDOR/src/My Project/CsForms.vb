' Extends VB's My.Forms with read-only properties for the C# forms. Each getter asks CsForm for
' the instance the C# library holds. Nothing is created or cached here: the lookup runs by
' reflection on every read. As a result, VB code and C# code work on the same form object, and
' state left on it by one side is seen by the other.
Namespace Global.My
    Partial Friend Module MyProject
        ''' <summary>
        ''' The default instances of the C# forms that VB code names as My.MyProject.Forms.X: the very instance the C#
        ''' code reaches through its own My (TALDEDOR.My.MyProject.Forms in TALDEDOR.Forms).
        ''' </summary>
        Partial Friend NotInheritable Class MyForms
            Private Shared Function CsForm(name As String) As Object
                ' throwOnError is True, so a missing assembly or type raises an exception here
                ' instead of returning Nothing. The '+' names Forms as a type nested in MyProject.
                Dim t As Type = Type.GetType("TALDEDOR.My.MyProject+Forms, TALDEDOR.Forms", True)
                ' The property is static, so Nothing is the target. A name with no such property
                ' makes GetProperty return Nothing, and the GetValue call then throws.
                Return t.GetProperty(name).GetValue(Nothing)
            End Function

            Public ReadOnly Property FKASIR2 As Global.TALDEDOR.FKASIR2
                Get
                    ' The Object result is converted implicitly to the declared form type, which
                    ' fails if the C# property holds another type.
                    Return CsForm("FKASIR2")
                End Get
            End Property

            Public ReadOnly Property FEDITORDERPEMBELIAN As Global.TALDEDOR.FEDITORDERPEMBELIAN
                Get
                    Return CsForm("FEDITORDERPEMBELIAN")
                End Get
            End Property

            Public ReadOnly Property FEDITPEMBELIAN As Global.TALDEDOR.FEDITPEMBELIAN
                Get
                    Return CsForm("FEDITPEMBELIAN")
                End Get
            End Property

            Public ReadOnly Property FEDITRETURPEMBELIAN As Global.TALDEDOR.FEDITRETURPEMBELIAN
                Get
                    Return CsForm("FEDITRETURPEMBELIAN")
                End Get
            End Property

            Public ReadOnly Property FEDITORDERPENJUALAN As Global.TALDEDOR.FEDITORDERPENJUALAN
                Get
                    Return CsForm("FEDITORDERPENJUALAN")
                End Get
            End Property

            Public ReadOnly Property FEDITPENJUALAN As Global.TALDEDOR.FEDITPENJUALAN
                Get
                    Return CsForm("FEDITPENJUALAN")
                End Get
            End Property

            Public ReadOnly Property FEDITRETURPENJUALAN As Global.TALDEDOR.FEDITRETURPENJUALAN
                Get
                    Return CsForm("FEDITRETURPENJUALAN")
                End Get
            End Property

            Public ReadOnly Property FEDITPEMBAYARANPIUTANG As Global.TALDEDOR.FEDITPEMBAYARANPIUTANG
                Get
                    Return CsForm("FEDITPEMBAYARANPIUTANG")
                End Get
            End Property
        End Class
    End Module
End Namespace
