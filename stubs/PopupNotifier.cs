// Stand-in for the NotificationWindow library's PopupNotifier, which no registry here serves. CommonCode.ShowNotification
// shows the new-firmware notice with it: a borderless window at the bottom right of the screen with the image, title
// and content in the colours the caller sets, closing after Delay ms. Only the members the program calls.
using System.Drawing;
using System.Windows.Forms;

namespace NotificationWindow
{
    public class PopupNotifier
    {
        public bool ShowGrip { get; set; } = true;
        public Color BodyColor { get; set; } = SystemColors.Control;
        public Color ContentColor { get; set; } = SystemColors.ControlText;
        public Color ContentHoverColor { get; set; } = SystemColors.HotTrack;
        public Padding ContentPadding { get; set; }
        public Font ContentFont { get; set; } = SystemFonts.DefaultFont;
        public Padding TitlePadding { get; set; }
        public Size Size { get; set; } = new Size(400, 100);
        public string TitleText { get; set; }
        public string ContentText { get; set; }
        public Image Image { get; set; }
        public Size ImageSize { get; set; }
        public Padding ImagePadding { get; set; }
        public int Delay { get; set; } = 3000;

        public void Popup()
        {
            PopupForm form = new PopupForm { BackColor = BodyColor, Size = Size };
            Rectangle screen = Screen.PrimaryScreen.WorkingArea;
            form.Location = new Point(screen.Right - Size.Width - 8, screen.Bottom - Size.Height - 8);
            bool hover = false;
            form.MouseEnter += (sender, e) => { hover = true; form.Invalidate(); };
            form.MouseLeave += (sender, e) => { hover = false; form.Invalidate(); };
            form.Paint += (sender, e) =>
            {
                // The grip is a darker strip along the top.
                int top = ShowGrip ? 8 : 0, left = 0;
                if (ShowGrip)
                    using (SolidBrush grip = new SolidBrush(ControlPaint.Dark(BodyColor)))
                        e.Graphics.FillRectangle(grip, 0, 0, form.Width, top);
                if (Image != null)
                {
                    e.Graphics.DrawImage(Image, ImagePadding.Left, top + ImagePadding.Top, ImageSize.Width, ImageSize.Height);
                    left = ImagePadding.Horizontal + ImageSize.Width;
                }
                using (Font titleFont = new Font(ContentFont.FontFamily, ContentFont.Size + 2, FontStyle.Bold))
                using (SolidBrush title = new SolidBrush(ContentColor))
                using (SolidBrush content = new SolidBrush(hover ? ContentHoverColor : ContentColor))
                {
                    Point titleAt = new Point(left + TitlePadding.Left, top + TitlePadding.Top);
                    e.Graphics.DrawString(TitleText, titleFont, title, titleAt);
                    int contentTop = titleAt.Y + titleFont.Height + TitlePadding.Bottom + ContentPadding.Top;
                    e.Graphics.DrawString(ContentText, ContentFont, content, new RectangleF(left + ContentPadding.Left, contentTop, form.Width - left - ContentPadding.Horizontal, form.Height - contentTop - ContentPadding.Bottom));
                }
            };
            Timer timer = new Timer { Interval = Delay };
            // Mono refuses to close a form disabled by a modal dialog: the next tick tries again.
            timer.Tick += (sender, e) => { form.Close(); if (form.IsDisposed) timer.Dispose(); };
            form.FormClosed += (sender, e) => form.Dispose();
            form.Show();
            timer.Start();
        }

        private class PopupForm : Form
        {
            public PopupForm()
            {
                FormBorderStyle = FormBorderStyle.None;
                StartPosition = FormStartPosition.Manual;
                ShowInTaskbar = false;
                TopMost = true;
                DoubleBuffered = true;
            }

            protected override bool ShowWithoutActivation
            {
                get { return true; }
            }
        }
    }
}
