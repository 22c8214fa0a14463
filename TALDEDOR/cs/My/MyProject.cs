// The C# side of VB's "My": default form instances for the C# code (and, through TALDEDOR.My, for the
// VB code inside Namespace TALDEDOR). C# forms live here; VB forms are the default instances of TALDEDOR.exe.
using System;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;

namespace TALDEDOR.My
{
    internal static partial class MyProject
    {
        internal static partial class Forms
        {
            /// <summary>The default instance in <paramref name="field"/>, made anew when null or disposed.</summary>
            private static T Get<T>(ref T field) where T : Form, new()
            {
                if (field == null || field.IsDisposed)
                    field = new T();
                return field;
            }

            /// <summary>The default instance of a VB form of TALDEDOR.exe (My.MyProject.Forms.X there).</summary>
            private static object Vb(string name)
            {
                var exe = AppDomain.CurrentDomain.GetAssemblies().FirstOrDefault(a => a.GetName().Name == "TALDEDOR")
                          ?? Assembly.Load("TALDEDOR");
                const BindingFlags all = BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.Static | BindingFlags.Instance;
                var forms = exe.GetType("My.MyProject", true).GetProperty("Forms", all).GetValue(null);
                return forms.GetType().GetProperty(name, all).GetValue(forms);
            }


            public static dynamic Form1 => Vb("Form1");
            public static dynamic FLISTBARANGJUAL => Vb("FLISTBARANGJUAL");
            public static dynamic FPENGEMBALIAN => Vb("FPENGEMBALIAN");
            public static dynamic FSIMPANPENDING => Vb("FSIMPANPENDING");
            public static dynamic WaitForm1 => Vb("WaitForm1");
        }
    }
}
