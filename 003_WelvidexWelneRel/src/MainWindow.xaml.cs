/*
 * Hosts the start page as a WPF window that the manager fills through calls naming a panel and a
 * category. Each such call goes through GetPanel, which builds a panel on first use and places
 * panels alternately into the left column spItems1 and the right column spItems2. ResizePanels
 * then gives left panels 35% of the width and right panels 65%. User actions flow back out through
 * IssueCommand to the manager, and the checkbox writes the DISPLAYSTARTPAGE registry value. Public
 * methods swallow exceptions, so failures never reach the host.
 */
using System;
using System.Collections.Generic;
using System.Windows;

namespace Welvidex.WelneRel
{
    public partial class MainWindow : Window
    {
        /// <summary>
        /// The manager that created this window; commands and the registry path request go back
        /// through it.
        /// </summary>
        WelneRelManager m_StartPageManager;
        /// <summary>
        /// Panels created so far, one per ePanel value. Its count decides which column the next new
        /// panel goes to.
        /// </summary>
        Dictionary<ePanel, PanelCtrl> m_Panels = new Dictionary<ePanel, PanelCtrl>();
        Strings m_Strings;
        eApplication m_nApplication;
        string m_strProductDate = "";

        public string ProductDate
        {
            get { return m_strProductDate; }
            set { m_strProductDate = value; }
        }

        public eApplication CurrentApplication
        {
            get { return m_nApplication; }
            set { m_nApplication = value; }
        }

        /// <summary>
        /// Set by WelneRelManager.ShowStartPage before the window is shown or hidden.
        /// Window_IsVisibleChanged hides the window again whenever it becomes visible while this is
        /// false.
        /// </summary>
        public bool ShouldBeVisible { get; set; }

        public WelneRelManager StartPageManager
        {
            get { return m_StartPageManager; }
        }

        public MainWindow(WelneRelManager startPageManager, int nLanguage, eApplication nApplication, string strProductDate)
        {
            m_StartPageManager = startPageManager;
            m_nApplication = nApplication;
            ProductDate = strProductDate;
            m_Strings = new Strings(nLanguage);
            // Named controls such as chbDoNotShowThisAgain are only assigned by
            // InitializeComponent, so the lines below must follow it.
            this.InitializeComponent();
            this.SizeChanged += (s, e) => ResizePanels();

            chbDoNotShowThisAgain.Foreground = this.FindResource("BrushTextBlockSubTitle") as System.Windows.Media.SolidColorBrush;
            chbDoNotShowThisAgain.Content = GetString(53, "Do not show Start Page next time");
        }

        /// <summary>
        /// Like the other add paths, this first calls AddCategory with empty data for the target
        /// category and then adds the item to it.
        /// </summary>
        public void AddPanelItem(ePanel nPanel, ePanelCategory nPanelCategory, string strItemFullPath)
        {
            try
            {
                PanelCtrl panel = GetPanel(nPanel);
                if (panel != null)
                {
                    panel.AddCategory(nPanelCategory, "");
                    panel.AddItem(nPanelCategory, strItemFullPath);
                }
            }
            catch (Exception) { }
        }

        public void AddPanelVideoItem(ePanel nPanel, ePanelCategory nPanelCategory,string strLink, string strImageFullPath, string strTitle)
        {
            try
            {
                PanelCtrl panel = GetPanel(nPanel);
                if (panel != null)
                {
                    panel.AddCategory(nPanelCategory, "");
                    panel.AddVideoItem(nPanelCategory,strLink, strImageFullPath,strTitle,false);
                }
            }
            catch (Exception) { }
        }

        /// <summary>
        /// Returns the cached panel or creates it, then appends a new panel to a column based on
        /// the dictionary count. An odd count goes left and an even count goes right, so the first,
        /// third and fifth panels created go to spItems1 and the second, fourth and sixth go to
        /// spItems2. Column placement therefore follows the order in which callers first touch
        /// panels, not the enum order. On an exception the current ctrl, possibly null, is
        /// returned, which is why callers test for null.
        /// </summary>
        public PanelCtrl GetPanel(ePanel nPanel)
        {
            PanelCtrl ctrl = null;
            try
            {
                m_Panels.TryGetValue(nPanel, out ctrl);
                if (ctrl == null)
                {
                    switch (nPanel)
                    {
                        case ePanel.kMyProjects:
                            ctrl = new PanelMyProjects(this);
                            break;
                        case ePanel.kSamples:
                            ctrl = new PanelSamples(this);
                            break;
                        case ePanel.kVideos:
                            ctrl = new PanelVideos(this);
                            break;
                        case ePanel.kResources:
                            ctrl = new PanelResources(this);
                            break;
                        case ePanel.kAdvantages:
                            ctrl = new PanelAdvantages(this);
                            break;
                        case ePanel.kOnline:
                            ctrl = new PanelOnline(this);
                            break;
                    }
                    m_Panels.Add(nPanel, ctrl);
                    if (m_Panels.Count % 2 == 1)
                    {
                        ctrl.IsOnLeftSide = true;
                        this.spItems1.Children.Add(ctrl);
                    }
                    else
                    {
                        ctrl.IsOnLeftSide = false;
                        this.spItems2.Children.Add(ctrl);
                    }
                }
            }
            catch (Exception) { }
            return ctrl;
        }

        public string GetString(int nId, string strDefault)
        {
            return m_Strings.GetString(nId, strDefault);
        }

        public void IssueCommand(eCommands nCommand, string strData)
        {
            try
            {
                m_StartPageManager.IssueCommand(nCommand, strData);
            }
            catch (Exception) { }
        }

        public void AddCategory(ePanel nPanel, ePanelCategory nPanelCategory, string strData1)
        {
            try
            {
                PanelCtrl panel = GetPanel(nPanel);
                if (panel != null)
                {
                    panel.AddCategory(nPanelCategory, strData1);
                }
            }
            catch (Exception) { }
        }        

        public void SetCategorySubItemData(ePanel nPanel, ePanelCategory nPanelCategory, eCategorySubItem nSubItem, string strData)
        {
            try
            {
                PanelCtrl panel = GetPanel(nPanel);
                if (panel != null)
                {
                    // AddCategory returns the category control, which receives the sub-item data;
                    // a null result skips the update.
                    PanelCategoryCtrl ctrl = panel.AddCategory(nPanelCategory, "");
                    if (ctrl != null)
                    {
                        ctrl.SetSubItemData(nSubItem, strData);
                    }
                }
            }
            catch (Exception) { }
        }

        public void SetSubtitle(string strSubtitle)
        {
            try
            {
                tbSubtitle.Text = strSubtitle;
                tbSubtitle.Visibility = Visibility.Visible;
            }
            catch (Exception) { }
        }

        public void ClearPanelCategory(ePanel nPanel, ePanelCategory nPanelCategory)
        {
            try
            {
                PanelCtrl panel = GetPanel(nPanel);
                if (panel != null)
                {
                    panel.ClearCategory(nPanelCategory);
                }
            }
            catch (Exception) { }
        }

        /// <summary>
        /// Splits the width, minus a 10-unit margin, between the two columns. For example, an
        /// ActualWidth of 1010 gives left panels 350 and right panels 650. Widths under 20, such as
        /// 0 before the first layout, are skipped.
        /// </summary>
        public void ResizePanels()
        {
            try
            {
                double dblWidth = this.ActualWidth;
                if (dblWidth < 20)
                {
                    return;
                }
                foreach (var panel in m_Panels)
                {
                    if (panel.Value.IsOnLeftSide)
                    {
                        panel.Value.Width = (dblWidth - 10) * 0.35;
                    }
                    else
                    {
                        panel.Value.Width = (dblWidth - 10) * 0.65;
                    }
                }
            }
            catch (Exception) { }
        }

        public void AddPanelVideos(string strLinkToLocalXML, string strLinkToOnlineXML)
        {
            try
            {
                PanelCtrl panel = GetPanel(ePanel.kVideos);
                if (panel != null)
                {
                    // Videos are loaded into the default category, which is created first as in
                    // the other add paths.
                    panel.AddCategory(ePanelCategory.kDefault, "");
                    panel.AddPanelVideos(strLinkToLocalXML, strLinkToOnlineXML);
                }
            }
            catch (Exception) { }
        }
        /// <summary>
        /// Asks the manager for the registry key path through a 2049-character space buffer passed
        /// by reference. It then strips trailing padding, first spaces and then NUL characters, and
        /// falls back to a fixed key when nothing remains. DISPLAYSTARTPAGE is written as 0 when
        /// the box is checked and 1 otherwise; a null IsChecked counts as unchecked.
        /// </summary>
        private void chbDoNotShowThisAgain_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                string regPath = new string(' ', 2049);
                m_StartPageManager.GetDisplayStartPageRegistryPath(ref regPath);
                regPath = regPath.TrimEnd();
                regPath = regPath.TrimEnd('\0');
                if(regPath.CompareTo("") == 0)
                    regPath = "HKEY_CURRENT_USER\\Software\\Welvidex\\AdvanceCAD\\2015\\Settings";
                Microsoft.Win32.Registry.SetValue(
                regPath,
                "DISPLAYSTARTPAGE",
                chbDoNotShowThisAgain.IsChecked == true ? 0 : 1);

            }
            catch (Exception) { }
        }

        /// <summary>
        /// Re-hides the window when it turns visible while ShouldBeVisible is false. ShowStartPage
        /// sets that flag before Show so that its own call is not undone.
        /// </summary>
        private void Window_IsVisibleChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            if (!this.ShouldBeVisible && this.Visibility == Visibility.Visible)
                this.Visibility = Visibility.Hidden;
        }
    }
}
