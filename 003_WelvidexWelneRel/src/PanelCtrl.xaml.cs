/*
 * Hosts a titled panel that keeps one control per category, shows the current category's content
 * and switches between active and inactive looks as the mouse enters or leaves. Derived panels set
 * the type, title images and categories. Items are added into existing categories and make that
 * category current. String lookups and commands are forwarded to the main window. Activation
 * changes are broadcast through PanelActivationStatusChanged so child controls can restyle.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Animation;

namespace Welvidex.WelneRel

{
    /// <summary>
    /// Interaction logic for PanelCtrl.xaml
    /// </summary>
    public partial class PanelCtrl : UserControl
    {
        bool m_bIsOnLeftSide = true;
        ePanel m_PanelType;
        MainWindow m_MainWindow = null;
        ImageBrush m_ImgTitle = null;
        ImageBrush m_ImgTitleInactive = null;
        private Dictionary<ePanelCategory, PanelCategoryCtrl> m_Categories = new Dictionary<ePanelCategory, PanelCategoryCtrl>();
        /// <summary>
        /// Starts true so the ActivateIt(false) call in the Loaded handler counts as a change,
        /// applies the inactive visuals and raises the event.
        /// </summary>
        private bool m_bIsActive = true;
        private ePanelCategory m_nCurrentCategory;

        public PanelCtrl(MainWindow mainWindow)
        {
            InitializeComponent();
            m_MainWindow = mainWindow;
        }

        public ePanel PanelType
        {
            get { return m_PanelType; }
            set { m_PanelType = value; }
        }

        public bool IsActive
        {
            get { return m_bIsActive; }
            // Only stores the flag; ActivateIt changes visuals and raises the event.
            set 
            {
                m_bIsActive = value;
            }
        }

        public bool IsOnLeftSide 
        {
            get { return m_bIsOnLeftSide; }
            set 
            {
                // The left-side panel is laid out right-to-left at width 400; the other side gets
                // width 700.
                if (value)
                {
                    this.spBackground.FlowDirection = FlowDirection.RightToLeft;
                    this.Width = 400;
                }
                else
                {
                    this.Width = 700;
                }
                m_bIsOnLeftSide = value;
            }
        }

        public ePanelCategory CurrentCategory
        {
            get { return m_nCurrentCategory; }
            set { m_nCurrentCategory = value; }
        }

        public MainWindow MainWindow
        {
            get { return m_MainWindow; }
            set { m_MainWindow = value; }
        }

        /// <summary>
        /// Raised by ActivateIt before the title and background brushes change.
        /// </summary>
        public event EventHandler PanelActivationStatusChanged = null;

        public void SetTitleImages(string strImgTitle, string strImgTitleInactive)
        {
            m_ImgTitle = new ImageBrush(BitmapUtils.GetImageFromAppResources(strImgTitle));
            m_ImgTitleInactive = new ImageBrush(BitmapUtils.GetImageFromAppResources(strImgTitleInactive));
        }

        /// <summary>
        /// Ignored unless the category was added first; a successful add makes that category
        /// current.
        /// </summary>
        public virtual void AddItem(ePanelCategory nPanelCategory, string strItemFullPath)
        {
            try
            {
                PanelCategoryCtrl ctrlCat = null;
                if (m_Categories.TryGetValue(nPanelCategory, out ctrlCat))
                {
                    PreviewCtrl pvCtrl = new PreviewCtrl(strItemFullPath, this);
                    ctrlCat.CategContent.Children.Add(pvCtrl);
                    SetCurrentCategory(nPanelCategory);
                }
            }
            catch (Exception)
            {
            }
        }

        public void AddVideoItem(ePanelCategory nPanelCategory, string strLink, string strImageFullPath, string strTitle, bool bSmallerSize)
        {
            try
            {
                PanelCategoryCtrl ctrlCat = null;
                if (m_Categories.TryGetValue(nPanelCategory, out ctrlCat))
                {
                    PreviewCtrl pvCtrl = new PreviewCtrl(strLink, strImageFullPath, strTitle, this, bSmallerSize);
                    ctrlCat.CategContent.Children.Add(pvCtrl);
                    SetCurrentCategory(nPanelCategory);
                }
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Override point for derived panels; the base does nothing.
        /// </summary>
        public virtual void AddPanelVideos(string strLinkToLocalXML, string strLinkToOnlineXML)
        {
        }

        public string GetString(int nId, string strDefault)
        {
            // Requires the main window to be set, or this throws.
            return m_MainWindow.GetString(nId, strDefault);
        }

        public Dictionary<ePanelCategory, PanelCategoryCtrl> Categories
        {
            get { return m_Categories; }
        }

        public virtual PanelCategoryCtrl AddCategory(ePanelCategory nPanelCategory, string strData1)
        {
            PanelCategoryCtrl ctrlCateg = null;
            try
            {
                if (!this.Categories.TryGetValue(nPanelCategory, out ctrlCateg))
                {
                    // Categories are unique per key; kMain is stored but not added to the category
                    // strip.
                    ctrlCateg = new PanelCategoryCtrl(nPanelCategory, strData1, this);
                    this.Categories.Add(nPanelCategory, ctrlCateg);
                    if (nPanelCategory != ePanelCategory.kMain)
                    {
                        this.spCategories.Children.Add(ctrlCateg);
                    }
                    if (nPanelCategory == ePanelCategory.kNotifications ||
                        nPanelCategory == ePanelCategory.kWebResources)
                    {
                        // Notifications and web resources become current as soon as they are
                        // added.
                        SetCurrentCategory(nPanelCategory);
                    }
                }
            }
            catch (Exception)
            {
            }

            return ctrlCateg;
        }

        public virtual void ActivateIt(bool bActivateIt)
        {
            try
            {
                // Does nothing when the state is unchanged, so repeated mouse events do not
                // re-raise the event.
                if (this.IsActive != bActivateIt)
                {
                    IsActive = bActivateIt;
                    if (this.PanelActivationStatusChanged != null)
                    {
                        this.PanelActivationStatusChanged(this, new EventArgs());
                    }
                    if (bActivateIt)
                    {
                        this.imgTitle.Fill = m_ImgTitle;
                        this.spBackground.Background = this.FindResource("BrushPanelActive") as SolidColorBrush;
                        this.tbTitle.Foreground = this.FindResource("BrushPanelTitleActive") as SolidColorBrush;
                    }
                    else
                    {
                        this.imgTitle.Fill = m_ImgTitleInactive;
                        this.spBackground.Background = this.FindResource("BrushPanelInactive") as SolidColorBrush;
                        this.tbTitle.Foreground = this.FindResource("BrushPanelTitleInactive") as SolidColorBrush;
                    }
                }
            }
            catch (Exception)
            {
            }
        }

        public void IssueCommand(eCommands nCommand, string strData)
        {
            try
            {
                m_MainWindow.IssueCommand(nCommand, strData);
            }
            catch (Exception)
            {
            }
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            this.ActivateIt(false);
        }

        private void UserControl_MouseEnter(object sender, System.Windows.Input.MouseEventArgs e)
        {
            this.ActivateIt(true);
        }

        private void UserControl_MouseLeave(object sender, System.Windows.Input.MouseEventArgs e)
        {
            this.ActivateIt(false);
        }

        public void SetCurrentCategory(ePanelCategory nPanelCategory)
        {
            try
            {
                // The value is recorded even if the category is unknown; the content area then
                // keeps its previous content.
                CurrentCategory = nPanelCategory;
                PanelCategoryCtrl ctrlCateg = null;
                if (m_Categories.TryGetValue(nPanelCategory, out ctrlCateg))
                {
                    // Clearing first detaches the previous category's content before the new one
                    // is added.
                    this.spCurrentItem.Children.Clear();
                    this.spCurrentItem.Children.Add(ctrlCateg.CategContent);
                }
                // Category highlighting applies only to kOnline and kResources panels; exactly the
                // chosen category is highlighted.
                if (m_PanelType == ePanel.kOnline || m_PanelType == ePanel.kResources)
                {
                    foreach (var item in Categories)
                    {
                        item.Value.ActiveIt(item.Key == nPanelCategory);
                    }
                }
            }
            catch (Exception)
            {
            }
        }

        public virtual void ClearCategory(ePanelCategory nPanelCategory)
        {
            try
            {
                PanelCategoryCtrl ctrlCateg = null;
                if (m_Categories.TryGetValue(nPanelCategory, out ctrlCateg))
                {
                    // Clears the category's own content and keeps it registered; an unknown
                    // category is ignored.
                    ctrlCateg.Clear();
                }
            }
            catch (Exception)
            {
            }
        }
    }
}
