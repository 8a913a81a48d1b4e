/*
 * Shows a feed as a channel title followed by one clickable line per item. The constructor stores
 * the offline texts and this control's address in static fields of AstRssFeedService, which every
 * instance shares. It then styles the control for the parent panel's active state and starts a
 * BackgroundWorker. The worker fills m_Items off the UI thread, and the completion handler builds
 * the item lines on the dispatcher and reapplies the styles. Clicking a line passes its address to
 * Process.Start.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Threading;

namespace Welvidex.WelneRel
{
    /// <summary>
    /// The list a News, Events or Customer-projects category shows: the channel title, then each
    /// item AstRssFeedService reads, as a link that opens the item's address.
    /// </summary>
    public partial class AstRssFeedControl : UserControl
    {
        private PanelCtrl m_ParentPanel;
        private AstRssFeedService m_FeedService;
        /// <summary>
        /// Written by the worker thread and read only in the completion handler. It stays null if
        /// GetLatest throws.
        /// </summary>
        private List<AstFeedData> m_Items;

        public AstRssFeedControl(PanelCtrl parentPanel, string strFeedUrl)
        {
            InitializeComponent();
            m_ParentPanel = parentPanel;
            m_FeedService = new AstRssFeedService(strFeedUrl);
            // The entry the service gives for an address that is not a web address.
            AstRssFeedService.TitleOffline = parentPanel.GetString((int)eString.kC_RSS_TitleOffline, "Offline");
            AstRssFeedService.FeedOffline = parentPanel.GetString((int)eString.kC_RSS_FeedOffline, "The news can be read when you are online");
            // A static field, so the last control constructed decides the offline link for all of
            // them.
            AstRssFeedService.OfflineLink = strFeedUrl;
            if (m_ParentPanel.IsOnLeftSide)
            {
                tbChannel.TextAlignment = TextAlignment.Right;
            }
            m_ParentPanel.PanelActivationStatusChanged += new EventHandler(OnParentPanelActivationStatusChanged);
            // Called once directly so the initial styles match the panel's state before any change
            // event fires.
            OnParentPanelActivationStatusChanged(m_ParentPanel, null);

            // The feed is read on a worker, as the notification checks are, so a slow server does
            // not block the host's window.
            BackgroundWorker bkgWorker = new BackgroundWorker();
            bkgWorker.DoWork += new DoWorkEventHandler(BackgroundDoWork);
            bkgWorker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(BackgroundWorkCompleted);
            // IsOnLeftSide is read here on the UI thread and handed to the worker as its argument.
            bkgWorker.RunWorkerAsync(m_ParentPanel.IsOnLeftSide);
        }

        /// <summary>
        /// Any exception is swallowed, so RunWorkerCompleted still runs, with m_Items left null and
        /// no error reported.
        /// </summary>
        void BackgroundDoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                // The service puts the date on the side of the title that faces the page centre.
                AstRssFeedService.IsOnLeftSide = (bool)e.Argument;
                m_Items = m_FeedService.GetLatest();
            }
            catch (Exception)
            {
            }
        }

        void BackgroundWorkCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            try
            {
                // Invoke runs the update on the control's dispatcher thread and waits for it to
                // finish before the worker is disposed.
                this.Dispatcher.Invoke(DispatcherPriority.Normal, new Action(
                    delegate
                    {
                        // On a failed download Channel holds the error message and there are no
                        // items.
                        tbChannel.Text = m_FeedService.Channel;
                        if (m_Items != null)
                        {
                            foreach (AstFeedData item in m_Items)
                            {
                                TextBlock tbItem = new TextBlock();
                                tbItem.Text = item.Title;
                                // The click handler reads the item's address back from Tag.
                                tbItem.Tag = item.Url;
                                tbItem.ToolTip = item.Data;
                                if (m_ParentPanel.IsOnLeftSide)
                                {
                                    tbItem.TextAlignment = TextAlignment.Right;
                                }
                                tbItem.MouseLeftButtonUp += new MouseButtonEventHandler(Item_MouseLeftButtonUp);
                                spItems.Children.Add(tbItem);
                            }
                        }
                        // Run again because the new lines were added without a style. It gives
                        // them the active or inactive underline style.
                        OnParentPanelActivationStatusChanged(m_ParentPanel, null);
                    }
                    ));
            }
            catch (Exception)
            {
            }

            BackgroundWorker bkgWorker = sender as BackgroundWorker;
            if (bkgWorker != null)
            {
                bkgWorker.Dispose();
            }
        }

        /// <summary>
        /// A null Tag is skipped, and any failure from Process.Start is swallowed, so a bad address
        /// does nothing.
        /// </summary>
        void Item_MouseLeftButtonUp(object sender, MouseButtonEventArgs e)
        {
            try
            {
                object oTag = (sender as TextBlock).Tag;
                if (oTag != null)
                {
                    System.Diagnostics.Process.Start(oTag.ToString());
                }
            }
            catch (Exception)
            {
            }
        }

        void OnParentPanelActivationStatusChanged(object sender, EventArgs e)
        {
            try
            {
                bool bActive = m_ParentPanel.IsActive;
                // FindResource throws if a key is missing. The catch then leaves the remaining
                // lines in their earlier style.
                tbChannel.Style = (Style)this.FindResource(bActive ? "TextBlockSimpleItemsOnActivePanel" : "TextBlockSimpleItems");
                Style styleItem = (Style)this.FindResource(bActive ? "TextBlockWithUnderlineOnActivePanel" : "TextBlockWithUnderline");
                foreach (UIElement child in spItems.Children)
                {
                    // The channel block keeps its own style and is left out of the item restyle.
                    if (child != tbChannel)
                    {
                        (child as TextBlock).Style = styleItem;
                    }
                }
            }
            catch (Exception)
            {
            }
        }
    }
}
