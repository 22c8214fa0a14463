// Stand-in for DevExpress written for this project (plain WinForms underneath):
// DevExpress.XtraWaitForm (the WaitForm base of a "please wait" form and its ProgressPanel) and the
// one repository item of DevExpress.XtraSpreadsheet.Design the code declares.
using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraWaitForm
{
    /// <summary>Base of a wait form: a small borderless form; subclasses show caption and description.</summary>
    public class WaitForm : XtraForm
    {
        public WaitForm()
        {
            FormBorderStyle = FormBorderStyle.None;
            StartPosition = FormStartPosition.CenterScreen;
            ShowInTaskbar = false;
            TopMost = true;
        }

        public string Caption { get; private set; } = "";
        public string Description { get; private set; } = "";

        public virtual void SetCaption(string caption) { Caption = caption; }
        public virtual void SetDescription(string description) { Description = description; }
        public virtual void ProcessCommand(Enum cmd, object arg) { }
    }

    /// <summary>Shows Caption over Description beside a moving progress bar.</summary>
    public class ProgressPanel : Control
    {
        readonly Label caption = new Label { Dock = DockStyle.Top, Height = 22, Font = new Font(SystemFonts.DefaultFont.FontFamily, 10f, FontStyle.Bold), Text = "Please Wait" };
        readonly Label description = new Label { Dock = DockStyle.Top, Height = 20, Text = "Loading ..." };
        readonly ProgressBar bar = new ProgressBar { Dock = DockStyle.Top, Height = 12, Style = ProgressBarStyle.Marquee };

        public ProgressPanel()
        {
            Controls.Add(bar);
            Controls.Add(description);
            Controls.Add(caption);
        }

        public string Caption { get => caption.Text; set => caption.Text = value; }
        public string Description { get => description.Text; set => description.Text = value; }
        public bool ShowCaption { get => caption.Visible; set => caption.Visible = value; }
        public bool ShowDescription { get => description.Visible; set => description.Visible = value; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDescription { get; } = new AppearanceObject();
        public int ImageHorzOffset { get; set; }
    }
}

namespace DevExpress.XtraSpreadsheet.Design
{
    public class RepositoryItemSpreadsheetFontSizeEdit : RepositoryItemComboBox { }
}
