/*
 * Shows one clickable category heading inside a parent PanelCtrl and owns a content panel that is
 * built only when needed. The category type picks the localized title in SetTitle and the click
 * action: issuing a command to the parent, starting a file or link, or building a notifications,
 * web resources or feed control and making this the parent's current category. What the extra data
 * string means depends on the type. This class only adds a child to the content panel when it is
 * empty, so it holds at most one. The heading's colour and underline follow both the parent's
 * activation event and this item's own hover or selected state.
 */
using System;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media;
using System.IO;
using System.Diagnostics;

namespace Welvidex.WelneRel
{
	/// <summary>
	/// Interaction logic for PanelCategoryCtrl.xaml
	/// </summary>
    public partial class PanelCategoryCtrl : System.Windows.Controls.UserControl
    {
        /// <summary>
        /// Selects the title text in SetTitle and the action taken on click; kDefault keeps the
        /// generic title and has no click action.
        /// </summary>
        private ePanelCategory m_CategoryType = ePanelCategory.kDefault;
        /// <summary>
        /// Owning panel: the source of localized strings, commands, the current category and the
        /// activation event this control listens to.
        /// </summary>
        private PanelCtrl m_ParentPanel;
        /// <summary>
        /// Backing field of CategContent; this class adds a child to it only while it is empty.
        /// </summary>
        private StackPanel m_Content;
        /// <summary>
        /// Highlight state of the heading, set on hover or through the public ActiveIt; it is
        /// combined with the parent's state to pick colours.
        /// </summary>
        private bool m_bIsActive = false;
        /// <summary>
        /// Extra data whose meaning depends on the category: the title for custom categories; the
        /// tooltip and the file or link to start for the guide, service pack, documentation, FAQ
        /// and forum items; a feed address that overrides the localized default for feed
        /// categories; or a tool path for license management and kGAM, filled from Utils on the
        /// first click when empty.
        /// </summary>
        private string m_strData1 = "";

        public PanelCategoryCtrl(ePanelCategory nPanelCategory, string strData1, PanelCtrl panelCtrl)
        {
            // Must run first so that XAML elements such as tbCategoryName exist before they are
            // used below.
            InitializeComponent();
            m_CategoryType = nPanelCategory;
            m_ParentPanel = panelCtrl;
            m_strData1 = strData1;
            // Created before SetTitle, which may add a notifications, web resources or feed
            // control to it.
            CategContent = new StackPanel();
            CategContent.Orientation = Orientation.Horizontal;
            // Headings in a panel on the left side are right-aligned.
            if (m_ParentPanel.IsOnLeftSide)
            {
                tbCategoryName.TextAlignment = TextAlignment.Right;
            }
            SetTitle();
            // Subscribes to the parent's activation changes; the direct call right after applies
            // the initial colours, because no event has fired yet.
            m_ParentPanel.PanelActivationStatusChanged += new EventHandler(OnParentPanelActivationStatusChanged);
            OnParentPanelActivationStatusChanged(m_ParentPanel, null);
        }

        /// <summary>
        /// Content shown for this category. Nothing in this class places it in the control's own
        /// visual tree; it is only handed out through this property.
        /// </summary>
        public StackPanel CategContent
        {
            get
            {
                return m_Content;
            }
            set
            {
                m_Content = value;
            }
        }

        /// <summary>
        /// Sets the heading text from the string table through the parent, passing an English
        /// fallback. For some categories it also sets the tooltip to m_strData1 or builds the
        /// content control. Calling it again builds nothing new, because every builder adds a child
        /// only when the content is empty.
        /// </summary>
        public void SetTitle()
        {
            // Kept for kDefault and for any category not listed below.
            string strText = "Default";
            switch (m_CategoryType)
            {
                case ePanelCategory.kNew:
                    strText = m_ParentPanel.GetString((int)eString.kC_StartWizard_New, "New");
                    break;
                case ePanelCategory.kOpen:
                    strText = m_ParentPanel.GetString((int)eString.kC_StartWizard_Open,"Open");
                    break;
                case ePanelCategory.kNotifications:
                    strText = m_ParentPanel.GetString((int)eString.kC_StartWizard_Notifications, "Notifications");
                    CreateNotificationsControl();
                    break;
                case ePanelCategory.kLicenseManagement:
                    strText = m_ParentPanel.GetString((int)eString.kC_StartWizard_LicenseManagement, "License management");
                    break;
                case ePanelCategory.kGAM:
                    strText = m_ParentPanel.GetString((int)eString.kC_StartWizard_GAM, "Advance Steel Management Tools");
                    break;
                case ePanelCategory.kStartingGuide:
                    strText = m_ParentPanel.GetString((int)eString.kC_StartWizard_StartingGuide, "Starting guide");
                    this.ToolTip = m_strData1;
                    break;
                case ePanelCategory.kServicePacks:
                    strText = m_ParentPanel.GetString((int)eString.kC_StartWizard_ServicePacks, "Service Packs");
                    this.ToolTip = m_strData1;
                    break;
                case ePanelCategory.kDocumentation:
                    strText = m_ParentPanel.GetString((int)eString.kC_StartWizard_Documentation, "Documentation");
                    this.ToolTip = m_strData1;
                    break;
                case ePanelCategory.kFAQs:
                    strText = m_ParentPanel.GetString((int)eString.kC_StartWizard_Faqs, "FAQs");
                    this.ToolTip = m_strData1;
                    break;
                case ePanelCategory.kForum:
                    strText = m_ParentPanel.GetString((int)eString.kC_StartWizard_Forum, "Forum");
                    this.ToolTip = m_strData1;
                    break;
                case ePanelCategory.kNews:
                    strText = m_ParentPanel.GetString((int)eString.kC_StartWizard_News, "News");
                    // A null or empty m_strData1 falls back to the kC_RSS_News entry; any other
                    // value is used as the feed address.
                    if (string.IsNullOrEmpty(m_strData1))
                    {
                        CreateRSSFeedControl(m_ParentPanel.GetString((int)eString.kC_RSS_News, "http://feeds2.feedburner.com/welvidex/en"));
                    }
                    else
                    {
                        CreateRSSFeedControl(m_strData1);
                    }
                    break;
                case ePanelCategory.kEvents:
                    strText = m_ParentPanel.GetString((int)eString.kC_StartWizard_Events, "Events");
                    // Same override rule as News, with the kC_RSS_Events entry as the default.
                    if (string.IsNullOrEmpty(m_strData1))
                    {
                        CreateRSSFeedControl(m_ParentPanel.GetString((int)eString.kC_RSS_Events, "http://feeds.feedburner.com/WelvidexAdvantage-FaqEN"));
                    }
                    else
                    {
                        CreateRSSFeedControl(m_strData1);
                    }
                    break;
                case ePanelCategory.kWebResources:
                    // The guard keeps an existing child, for instance one that SetSubItemData
                    // already created, instead of adding a second.
                    if (CategContent.Children.Count == 0)
                    {
                        WebResourcesCtrl wrc = new WebResourcesCtrl(m_ParentPanel);
                        CategContent.Children.Add(wrc);
                    }
                    strText = m_ParentPanel.GetString((int)eString.kC_StartWizard_WebResources, "Web resources");
                    break;
                case ePanelCategory.kCustomerProjects:
                    strText = m_ParentPanel.GetString((int)eString.kC_StartWizard_CustomerProjects, "Customer projects");
                    // Same override rule as News, with the kC_RSS_CustomerProjects entry as the
                    // default.
                    if (string.IsNullOrEmpty(m_strData1))
                    {
                        CreateRSSFeedControl(m_ParentPanel.GetString((int)eString.kC_RSS_CustomerProjects, "http://feeds2.feedburner.com/welvidex/ref_en"));
                    }
                    else
                    {
                        CreateRSSFeedControl(m_strData1);
                    }
                    break;
                case ePanelCategory.kCustom1:
                case ePanelCategory.kCustom2:
                case ePanelCategory.kCustom3:
                case ePanelCategory.kCustom4:
                case ePanelCategory.kCustom5:
                    // Custom categories show m_strData1 as their title; clicking them issues the
                    // matching kCustom command.
                    strText = m_strData1;
                    break;
            }

            tbCategoryName.Text = strText;
        }

        /// <summary>
        /// Runs the category's action when the heading is clicked. Any exception, for example from
        /// Process.Start, is caught and dropped, so a click never passes an error on to WPF.
        /// </summary>
        private void tbCategoryName_MouseLeftButtonUp(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            try
            {
                switch (m_CategoryType)
                {
                    case ePanelCategory.kOpen:
                        m_ParentPanel.IssueCommand(eCommands.kOpen, "");
                        break;
                    case ePanelCategory.kNew:
                        m_ParentPanel.IssueCommand(eCommands.kNew, "");
                        break;
                    // Rebuilds the content if Clear emptied it, then marks this category as
                    // current in the parent.
                    case ePanelCategory.kNotifications:
                        CreateNotificationsControl();
                        m_ParentPanel.SetCurrentCategory(m_CategoryType);
                        break;
                    case ePanelCategory.kLicenseManagement:
                        // The tool path is looked up once and cached in m_strData1, so later
                        // clicks reuse it; the program starts only if that file exists.
                        if (string.IsNullOrEmpty(m_strData1))
                        {
                            m_strData1 = Utils.GetLicenceUtilityPath();
                        }
                        if (File.Exists(m_strData1))
                        {
                            Process.Start(m_strData1);
                        }
                        break;
                    case ePanelCategory.kGAM:
                        // Same one-time lookup and existence check as license management, using
                        // Utils.GetGAMPath.
                        if (string.IsNullOrEmpty(m_strData1))
                        {
                            m_strData1 = Utils.GetGAMPath();
                        }
                        if (File.Exists(m_strData1))
                        {
                            Process.Start(m_strData1);
                        }
                        break;
                    case ePanelCategory.kStartingGuide:
                        // Starts the guide only when m_strData1 names an existing file.
                        if (File.Exists(m_strData1))
                        {
                            Process.Start(m_strData1);
                        }
                        break;
                    // These pass m_strData1 straight to the shell, so it may be a link or a file;
                    // a failure is caught below.
                    case ePanelCategory.kServicePacks:
                    case ePanelCategory.kDocumentation:
                    case ePanelCategory.kFAQs:
                    case ePanelCategory.kForum:
                        Process.Start(m_strData1);
                        break;
                    // The address here always comes from the string table. CreateRSSFeedControl
                    // adds nothing when content exists, so a feed that SetTitle built from
                    // m_strData1 stays until Clear empties the content.
                    case ePanelCategory.kNews:
                        CreateRSSFeedControl(m_ParentPanel.GetString((int)eString.kC_RSS_News, "http://feeds2.feedburner.com/welvidex/en"));
                        m_ParentPanel.SetCurrentCategory(m_CategoryType);
                        break;
                    case ePanelCategory.kEvents:
                        CreateRSSFeedControl(m_ParentPanel.GetString((int)eString.kC_RSS_Events, "http://feeds.feedburner.com/WelvidexAdvantage-FaqEN"));
                        m_ParentPanel.SetCurrentCategory(m_CategoryType);
                        break;
                    case ePanelCategory.kWebResources:
                        if (CategContent.Children.Count == 0)
                        {
                            WebResourcesCtrl wrc = new WebResourcesCtrl(m_ParentPanel);
                            CategContent.Children.Add(wrc);
                        }
                        m_ParentPanel.SetCurrentCategory(m_CategoryType);
                        break;
                    case ePanelCategory.kCustomerProjects:
                        CreateRSSFeedControl(m_ParentPanel.GetString((int)eString.kC_RSS_CustomerProjects, "http://feeds2.feedburner.com/welvidex/ref_en"));
                        m_ParentPanel.SetCurrentCategory(m_CategoryType);
                        break;
                    // Each custom category issues its own command with an empty argument.
                    case ePanelCategory.kCustom1:
                        m_ParentPanel.IssueCommand(eCommands.kCustom1, "");
                        break;
                    case ePanelCategory.kCustom2:
                        m_ParentPanel.IssueCommand(eCommands.kCustom2, "");
                        break;
                    case ePanelCategory.kCustom3:
                        m_ParentPanel.IssueCommand(eCommands.kCustom3, "");
                        break;
                    case ePanelCategory.kCustom4:
                        m_ParentPanel.IssueCommand(eCommands.kCustom4, "");
                        break;
                    case ePanelCategory.kCustom5:
                        m_ParentPanel.IssueCommand(eCommands.kCustom5, "");
                        break;
                }
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Adds a feed control for the given address only when the content is empty; an existing
        /// child is kept, whatever its address.
        /// </summary>
        private void CreateRSSFeedControl(string strRSSAddress)
        {
            try
            {
                if (CategContent.Children.Count == 0)
                {
                    AstRssFeedControl asrc = new AstRssFeedControl(m_ParentPanel, strRSSAddress);
                    CategContent.Children.Add(asrc);
                }
            }
            catch (System.Exception)
            {
            }
        }
        /// <summary>
        /// Adds the notifications control only when the content is empty, so repeated calls from
        /// SetTitle and from clicks create it once.
        /// </summary>
        private void CreateNotificationsControl()
        {
            try
            {
                if (CategContent.Children.Count == 0)
                {
                    NotificationsCtrl nc = new NotificationsCtrl(m_ParentPanel);
                    CategContent.Children.Add(nc);
                }
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Routes one piece of data to the child control that displays it. Notification sub-items
        /// are dropped while no content exists. Web resource sub-items create the WebResourcesCtrl
        /// on demand, so their data is kept even before any click.
        /// </summary>
        public void SetSubItemData(eCategorySubItem nSubItem, string strData)
        {
            try
            {
                switch (nSubItem)
                {
                    case eCategorySubItem.kLicenseInfo1:
                    case eCategorySubItem.kLicenseInfo2:
                    case eCategorySubItem.kSPInfo:
                    case eCategorySubItem.kPublishedDocuments:
                        // The first child is expected to be the NotificationsCtrl built for this
                        // category.
                        if (CategContent.Children.Count > 0)
                        {
                            (CategContent.Children[0] as NotificationsCtrl).SetData(nSubItem, strData);
                        }
                        break;
                    case eCategorySubItem.kYoutube:
                    case eCategorySubItem.kForum:
                    case eCategorySubItem.kWordpress:
                    case eCategorySubItem.kTwitter:
                    case eCategorySubItem.kFacebook:
                    case eCategorySubItem.kLinkedIn:
                        if (CategContent.Children.Count == 0)
                        {
                            WebResourcesCtrl wrc = new WebResourcesCtrl(m_ParentPanel);
                            CategContent.Children.Add(wrc);
                        }
                        (CategContent.Children[0] as WebResourcesCtrl).SetSubItemData(nSubItem, strData);
                        break;
                }
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Empties the content, so the next builder call from SetTitle, a click or SetSubItemData
        /// creates a fresh child.
        /// </summary>
        public void Clear()
        {
            try
            {
                CategContent.Children.Clear();
            }
            catch (System.Exception)
            {
            }
        }
        /// <summary>
        /// Highlights the heading while the pointer is over it.
        /// </summary>
        private void tbCategoryName_MouseEnter(object sender, System.Windows.Input.MouseEventArgs e)
        {
            try
            {
                ActiveIt(true);
            }
            catch (System.Exception)
            {
            }
        }

        private void tbCategoryName_MouseLeave(object sender, System.Windows.Input.MouseEventArgs e)
        {
            try
            {
                // The heading of the parent's current category stays highlighted after the pointer
                // leaves.
                if (m_CategoryType != m_ParentPanel.CurrentCategory)
                {
                    ActiveIt(false);
                }
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Sets the highlight state and repaints the heading; nothing is done when the state is
        /// unchanged.
        /// </summary>
        public void ActiveIt(bool bActivateIt)
        {
            try
            {
                if (m_bIsActive != bActivateIt)
                {
                    m_bIsActive = bActivateIt;
                    OnParentPanelActivationStatusChanged(m_ParentPanel, null);
                }
            }
            catch (System.Exception)
            {
            }
        }
        /// <summary>
        /// Picks the heading style from two flags. With the parent inactive, it uses the
        /// inactive-panel brush and no underline, whatever m_bIsActive is. With the parent active
        /// and the item not highlighted, it uses the inactive-on-active brush and no underline.
        /// With both active, it uses an underline and the active brush. A missing resource makes
        /// FindResource throw; the exception is caught and the previous look stays.
        /// </summary>
        private void OnParentPanelActivationStatusChanged(object sender, EventArgs e)
        {
            try
            {
                if (m_ParentPanel.IsActive)
                {
                    // Base colour first; it is overwritten just below when this item is
                    // highlighted.
                    tbCategoryName.Foreground = this.FindResource("BrushTextBlockInactiveOnActivePanel") as SolidColorBrush;

                    if (m_bIsActive)
                    {
                        tbCategoryName.TextDecorations = TextDecorations.Underline;
                        tbCategoryName.Foreground = this.FindResource("BrushTextBlockActive") as SolidColorBrush;
                    }
                    else
                    {
                        // An empty collection removes the underline.
                        tbCategoryName.TextDecorations = new TextDecorationCollection();
                    }
                }
                else
                {
                    tbCategoryName.Foreground = this.FindResource("BrushTextBlockInactiveOnInactivePanel") as SolidColorBrush;
                    tbCategoryName.TextDecorations = new TextDecorationCollection();
                }
            }
            catch (Exception)
            {
            }
        }
    }
}
