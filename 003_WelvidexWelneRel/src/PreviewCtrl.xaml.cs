/*
 * Shows one preview tile, an image with a caption, that opens its target when clicked. One
 * constructor builds it for a drawing file, rendering a preview bitmap through the start page
 * manager and converting the GDI bitmap into a WPF image. The other builds it for a video link
 * with a thumbnail file and a title. Both fall back to the Preview.png resource when no image can
 * be produced, and both follow the parent panel's activation event to dim or restore the tile. A
 * click opens videos through the shell and sends other paths to the parent as an open-file
 * command.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using System.IO;
using System.Runtime.InteropServices;

namespace Welvidex.WelneRel
{
	/// <summary>
	/// Interaction logic for PreviewCtrl.xaml
	/// </summary>
	public partial class PreviewCtrl : System.Windows.Controls.UserControl
    {
        private PanelCtrl m_ParentPanel;
        /// <summary>
        /// Target opened on click: a file path, or a link for video tiles.
        /// </summary>
        private string m_strPath = "";
        private string m_strImagePath = "";
        private string m_strTitle = "title";

        /// <summary>
        /// Frees GDI bitmap handles; both handles created in the file constructor are released with
        /// it.
        /// </summary>
        [DllImport("gdi32.dll")]
        private static extern bool DeleteObject(IntPtr hObject);

        /// <summary>
        /// Builds a tile for a drawing file. A missing file, or any failure while making the
        /// preview, leaves the placeholder image.
        /// </summary>
        public PreviewCtrl(string strPath, PanelCtrl panelCtrl)
        {
            InitializeComponent();
            m_strPath = strPath;
            m_ParentPanel = panelCtrl;

            ImageSource imgBmp = null;

            if (File.Exists(strPath))
            {
                try
                {
                    // Requests a 100 by 100 preview as a GDI bitmap handle, which this code
                    // releases in the outer finally.
                    IntPtr pptr = (IntPtr)(panelCtrl.MainWindow.StartPageManager.GetDWGPreviewBitmap(strPath, 100, 100));
                    try
                    {
                        // Copies the GDI bitmap into a managed Bitmap, then GetHbitmap makes a
                        // second handle for the WPF conversion. Each handle is deleted in its own
                        // finally, so neither leaks when the conversion throws.
                        using (System.Drawing.Bitmap bmp = System.Drawing.Image.FromHbitmap(pptr))
                        {
                            IntPtr hBmp = bmp.GetHbitmap();
                            try
                            {
                                imgBmp = System.Windows.Interop.Imaging.CreateBitmapSourceFromHBitmap(hBmp, IntPtr.Zero, Int32Rect.Empty, BitmapSizeOptions.FromEmptyOptions());
                            }
                            finally
                            {
                                DeleteObject(hBmp);
                            }
                        }
                    }
                    finally
                    {
                        DeleteObject(pptr);
                    }
                }
                catch (System.Exception)
                {
                }
            }
            if (imgBmp == null)
            {
                imgBmp = BitmapUtils.GetImageFromAppResources("Preview.png");
            }
            imgPreview.Source = imgBmp;

            // The caption is the file name after the last backslash; a path without a backslash
            // leaves the caption as set in XAML.
            int nIndexLastPathSeparator = strPath.LastIndexOf("\\");
            if (nIndexLastPathSeparator >= 0)
            {
                tbInfo.Text = strPath.Substring(nIndexLastPathSeparator+1);
            }

            // Applies the current activation look right away, then follows later changes.
            m_ParentPanel.PanelActivationStatusChanged += new EventHandler(OnParentPanelActivationStatusChanged);
            OnParentPanelActivationStatusChanged(m_ParentPanel, null);
            this.ToolTip = strPath;
        }

        /// <summary>
        /// Builds a video tile from a link, a local thumbnail path and a title; bSmallerSize
        /// shrinks the tile to 110 wide with a 100 by 100 image.
        /// </summary>
        public PreviewCtrl(string strLink, string strImagePath, string strTitle, PanelCtrl panelCtrl, bool bSmallerSize)
        {
            InitializeComponent();
            if (bSmallerSize)
            {
                this.Width = 110;
                imgPreview.Width = 100;
                imgPreview.Height = 100;
            }
            m_strPath = strLink;
            m_strImagePath = strImagePath;
            m_strTitle = strTitle;
            m_ParentPanel = panelCtrl;
            this.ToolTip = strLink;

            if (File.Exists(strImagePath))
            {
                try
                {
                    BitmapImage bi3 = new BitmapImage();
                    bi3.BeginInit();
                    // OnLoad reads the whole image during EndInit and releases the file, so the
                    // thumbnail is not kept locked while the videos panel may download a newer one
                    // to the same path.
                    bi3.CacheOption = BitmapCacheOption.OnLoad;
                    bi3.UriSource = new Uri(strImagePath, UriKind.Absolute);
                    bi3.EndInit();
                    imgPreview.Source = bi3;
                }
                catch (System.Exception)
                {
                    imgPreview.Source = BitmapUtils.GetImageFromAppResources("Preview.png");
                }
            }
            else
            {
                imgPreview.Source = BitmapUtils.GetImageFromAppResources("Preview.png");
            }
            m_ParentPanel.PanelActivationStatusChanged += new EventHandler(OnParentPanelActivationStatusChanged);
            OnParentPanelActivationStatusChanged(m_ParentPanel, null);
            tbInfo.Text = m_strTitle;
        }

        private void tbInfo_MouseLeftButtonUp(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            IssueCommand();
        }
        /// <summary>
        /// Video tiles open their link through the shell; other panels receive kOpenFile with the
        /// path. Failures are caught and ignored.
        /// </summary>
        private void IssueCommand()
        {
            try
            {
                if (m_ParentPanel.PanelType == ePanel.kVideos)
                {
                    System.Diagnostics.Process.Start(m_strPath);
                }
                else
                {
                    m_ParentPanel.IssueCommand(eCommands.kOpenFile, m_strPath);
                }
            }
            catch (System.Exception)
            {
            }
        }

        private void imgPreview_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // Only a single left click acts. The second press of a double click has ClickCount 2
            // and is ignored, so the target is not opened twice.
            if (e.ChangedButton == MouseButton.Left && e.ClickCount == 1)
            {
                IssueCommand();
            }
        }

        /// <summary>
        /// Underlines the caption while the pointer is over the image.
        /// </summary>
        private void imgPreview_MouseEnter(object sender, MouseEventArgs e)
        {
            try
            {
                tbInfo.TextDecorations = TextDecorations.Underline;
            }
            catch (System.Exception)
            {
            }
        }

        private void imgPreview_MouseLeave(object sender, MouseEventArgs e)
        {
            try
            {
                tbInfo.TextDecorations  = new TextDecorationCollection();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// An active parent gives full opacity and the active-panel caption style; an inactive
        /// parent dims the image to 10% opacity and uses the plain underline style.
        /// </summary>
        private void OnParentPanelActivationStatusChanged(object sender, EventArgs e)
        {
            try
            {
                if (m_ParentPanel.IsActive)
                {
                    imgPreview.Opacity = 1.0;
                    tbInfo.Style = this.FindResource("TextBlockWithUnderlineOnActivePanel") as Style;
                }
                else
                {
                    imgPreview.Opacity = 0.10;
                    tbInfo.Style = this.FindResource("TextBlockWithUnderline") as Style;
                }
            }
            catch (Exception)
            {
            }
        }
    }
}
