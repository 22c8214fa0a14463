using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
	public partial class FEXPORTJURNALTB : Form
	{
		internal virtual SidePanel SidePanel1
		{
			get
			{
				return _SidePanel1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_SidePanel1 = value;
			}
		}

		internal virtual SidePanel SidePanel2
		{
			get
			{
				return _SidePanel2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_SidePanel2 = value;
			}
		}

		internal virtual SidePanel SidePanel3
		{
			get
			{
				return _SidePanel3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_SidePanel3 = value;
			}
		}

		internal virtual SidePanel SidePanel4
		{
			get
			{
				return _SidePanel4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_SidePanel4 = value;
			}
		}

		internal virtual TextBox txttahun
		{
			get
			{
				return _txttahun;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txttahun = value;
			}
		}

		internal virtual ComboBox cbobulan
		{
			get
			{
				return _cbobulan;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cbobulan = value;
			}
		}

		internal virtual Label Label2
		{
			get
			{
				return _Label2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label2 = value;
			}
		}

		internal virtual Label Label1
		{
			get
			{
				return _Label1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label1 = value;
			}
		}

		internal virtual Button Button3
		{
			get
			{
				return _Button3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button3_Click;
				Button button = _Button3;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button3 = value;
				button = _Button3;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual GridControl GridControl2
		{
			get
			{
				return _GridControl2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_GridControl2 = value;
			}
		}

		internal virtual GridView GridView2
		{
			get
			{
				return _GridView2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_GridView2 = value;
			}
		}

		internal virtual GridControl GridControl1
		{
			get
			{
				return _GridControl1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = GridControl1_Click;
				GridControl gridControl = _GridControl1;
				if (gridControl != null)
				{
					gridControl.Click -= value2;
				}
				_GridControl1 = value;
				gridControl = _GridControl1;
				if (gridControl != null)
				{
					gridControl.Click += value2;
				}
			}
		}

		internal virtual GridView GridView1
		{
			get
			{
				return _GridView1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_GridView1 = value;
			}
		}

		internal virtual Button Button4
		{
			get
			{
				return _Button4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button4_Click;
				Button button = _Button4;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button4 = value;
				button = _Button4;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}
	}
}
