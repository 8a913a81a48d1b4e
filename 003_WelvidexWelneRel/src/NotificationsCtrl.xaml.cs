/*
 * Shows license notes, a service-pack status line and a license-maintenance notice inside a panel,
 * styled to match the parent panel's active state. Callers hand over license and
 * published-documents strings through SetData before the control loads. On load the control shows
 * those strings and starts two background workers. One reads a product feed and compares its
 * newest record date with the main window's product date. The other reads a maintenance-event feed
 * and composes a notice. Each worker leaves its result in a field that its completion handler then
 * writes into a text block.
 */
using System;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using System.Windows.Media.Animation;
using System.Globalization;
using System.Xml;
using System.Xml.Linq;
using System.IO;
using System.ComponentModel;
using System.Windows.Threading;
using System.Diagnostics;

namespace Welvidex.WelneRel

{
    /// <summary>
    /// Interaction logic for NotificationsCtrl.xaml
    /// </summary>
    public partial class NotificationsCtrl : UserControl
    {
        /// <summary>
        /// Source of layout side, activation state, localized strings and the main window (current
        /// application and product date); the constructor dereferences it, so it must not be null.
        /// </summary>
        private PanelCtrl m_ParentPanel = null;
        private string m_strLicenseInfo1 = "";
        private string m_strLicenseInfo2 = "";
        /// <summary>
        /// Filled by CheckFNOAvailability on worker 2 and shown only in BackgroundWorkCompleted2.
        /// </summary>
        private string m_strLicenseInfo3 = "";
        /// <summary>
        /// Passed to Process.Start when the published-documents text is clicked.
        /// </summary>
        private string m_strPublishedDocuments = "";
        /// <summary>
        /// Written by worker 1 and read afterwards by its completion handler.
        /// </summary>
        private bool m_bFoundServicePack = false;

        public NotificationsCtrl(PanelCtrl parentCtrl)
        {
            InitializeComponent();
            m_ParentPanel = parentCtrl;
            // On the left side the parent flips its layout to right-to-left, so every text block
            // is right-aligned to hug the same edge.
            if (m_ParentPanel.IsOnLeftSide)
            {
                this.tbLicInfo1.TextAlignment = TextAlignment.Right;
                this.tbLicInfo2.TextAlignment = TextAlignment.Right;
                this.tbLicInfo3.TextAlignment = TextAlignment.Right;
                this.tbSPInfo.TextAlignment = TextAlignment.Right;
                this.tbPublishedDocuments.TextAlignment = TextAlignment.Right;
            }
            this.tbPublishedDocuments.Text = m_ParentPanel.GetString(24, "Published documents");  //"Published documents"
            this.tbSPInfo.Text = m_ParentPanel.GetString(47, "Checking for new service pack or hotfix…"); //Checking for new service pack or hotfix…

            // Subscribing and then calling the handler directly applies styles for the current
            // state at once; later toggles, such as the parent's Loaded switching it inactive,
            // arrive through the event.
            m_ParentPanel.PanelActivationStatusChanged += new EventHandler(OnParentPanelActivationStatusChanged);
            this.OnParentPanelActivationStatusChanged(m_ParentPanel, null);
        }

        /// <summary>
        /// Only kLicenseInfo1, kLicenseInfo2 and kPublishedDocuments are stored, and any other
        /// sub-item is ignored. UserControl_Loaded reads the license values once, so they must be
        /// set before the control loads to appear.
        /// </summary>
        public void SetData(eCategorySubItem nSubItem, string strData)
        {
            try
            {
                switch (nSubItem)
                {
                    case eCategorySubItem.kLicenseInfo1:
                        m_strLicenseInfo1 = strData;
                        break;
                    case eCategorySubItem.kLicenseInfo2:
                        m_strLicenseInfo2 = strData;
                        break;
                    case eCategorySubItem.kPublishedDocuments:
                        m_strPublishedDocuments = strData;
                        break;
                    default:
                        break;
                }
            }
            catch (Exception)
            {
            }
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                // A null or empty value collapses its block so it takes no space instead of
                // leaving a blank line.
                if (!string.IsNullOrEmpty(m_strLicenseInfo1))
                {
                    this.tbLicInfo1.Text = m_strLicenseInfo1;
                }
                else
                {
                    this.tbLicInfo1.Visibility = Visibility.Collapsed;
                }
                if (!string.IsNullOrEmpty(m_strLicenseInfo2))
                {
                    this.tbLicInfo2.Text = m_strLicenseInfo2;
                }
                else
                {
                    this.tbLicInfo2.Visibility = Visibility.Collapsed;
                }

                // Placeholder text that stays until worker 2 completes.
                this.tbLicInfo3.Text = m_ParentPanel.GetString(48, "Checking for license events…"); //"Checking for license events…"
                BackgroundWorker bkgWorker1 = new BackgroundWorker();
                bkgWorker1.DoWork += new DoWorkEventHandler(BackgroundDoWork1);
                bkgWorker1.RunWorkerCompleted += new RunWorkerCompletedEventHandler(BackgroundWorkCompleted1);
                // The two workers are independent and run concurrently, so either completion
                // handler may run first.
                bkgWorker1.RunWorkerAsync();

                BackgroundWorker bkgWorker2 = new BackgroundWorker();
                bkgWorker2.DoWork += new DoWorkEventHandler(BackgroundDoWork2);
                bkgWorker2.RunWorkerCompleted += new RunWorkerCompletedEventHandler(BackgroundWorkCompleted2);
                bkgWorker2.RunWorkerAsync();
            }
            catch (Exception)
            {
            }
        }

        void BackgroundDoWork1(object sender, DoWorkEventArgs e)
        {
            try
            {
                // Applications not listed below keep product id 0 and version "2015".
                int nProductId = 0;
                string strVersion = "2015";
                switch (m_ParentPanel.MainWindow.CurrentApplication)
                {
                    case eApplication.kAdvanceCAD:
                        nProductId = 9;
                        strVersion = "2015";
                        break;
                    case eApplication.kAdvanceSteel:
                        nProductId = 2;
                        strVersion = "2015"; 
                        break;
                    case eApplication.kAdvanceConcrete:
                        nProductId = 1;
                        strVersion = "2015"; 
                        break;
                    case eApplication.kAdvanceDesign:
                        nProductId = 7;
                        strVersion = "2015";
                        break;
                    default:
                        break;
                }
                // The result goes into a field rather than e.Result, and BackgroundWorkCompleted1
                // reads it from there.
                m_bFoundServicePack = CheckForServicePack(nProductId, strVersion);
            }
            catch (Exception)
            {
            }
        }

        void BackgroundDoWork2(object sender, DoWorkEventArgs e)
        {
            try
            {
                // The outcome is left in m_strLicenseInfo3 for BackgroundWorkCompleted2.
                CheckFNOAvailability();
            }
            catch (Exception)
            {
            }
        }

        void BackgroundWorkCompleted1(object sender, RunWorkerCompletedEventArgs e)
        {
            try
            {
                // The update is run through the control's dispatcher so the text block is touched
                // on the UI thread.
                this.Dispatcher.Invoke(DispatcherPriority.Normal, new Action(
                    delegate
                    {
                        if (m_bFoundServicePack)
                        {
                            this.tbSPInfo.Text = m_ParentPanel.GetString(45, "Service pack or hotfix available!"); //Service pack or hotfix available!
                            this.tbSPInfo.MouseLeftButtonUp += new MouseButtonEventHandler(tbSPInfo_MouseLeftButtonUp);
                            // The click handler is attached only when a pack is found, so the line
                            // is clickable only then. Its underline style follows the panel's
                            // current activation state.
                            if (m_ParentPanel.IsActive)
                            {
                                this.tbSPInfo.Style = (Style)this.FindResource("TextBlockWithUnderlineOnActivePanel");
                            }
                            else
                            {
                                this.tbSPInfo.Style = (Style)this.FindResource("TextBlockWithUnderline");
                            }
                        }
                        else
                        {
                            this.tbSPInfo.Text = m_ParentPanel.GetString(46, "No service pack or hotfix available!"); //No service pack or hotfix available!
                        }
                    }
                    ));
            }
            catch (Exception)
            {
            }

            // The worker is disposed outside the try block, so this runs even if the UI update
            // throws.
            BackgroundWorker bkgWorker = sender as BackgroundWorker;
            if (bkgWorker != null)
            {
                bkgWorker.Dispose();
            }
        }

        void BackgroundWorkCompleted2(object sender, RunWorkerCompletedEventArgs e)
        {
            try
            {
                this.Dispatcher.Invoke(DispatcherPriority.Normal, new Action(
                    delegate
                    {
                        // Fixes the block at its current rendered width so the notice, which may
                        // be longer than the placeholder, does not widen it.
                        this.tbLicInfo3.Width = this.tbLicInfo3.ActualWidth;
                        this.tbLicInfo3.Text = m_strLicenseInfo3;
                    }
                    ));
                BackgroundWorker bkgWorker = sender as BackgroundWorker;
                if (bkgWorker != null)
                {
                    bkgWorker.Dispose();
                }
            }
            catch (Exception)
            {
            }
        }

        void tbPublishedDocuments_MouseLeftButtonUp(object sender, MouseButtonEventArgs e)
        {
            try
            {
                // Opens the stored target through the shell; any failure to start it is swallowed.
                System.Diagnostics.Process.Start(m_strPublishedDocuments);
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Opens the reader straight on the URL with DTDs prohibited, so a document that declares
        /// one throws. Exceptions reach the callers' catch blocks, and the reader is disposed once
        /// loading ends.
        /// </summary>
        private XDocument LoadFeed(string strFeedUrl)
        {
            XmlReaderSettings settings = new XmlReaderSettings();
            settings.DtdProcessing = DtdProcessing.Prohibit;
            using (XmlReader reader = XmlReader.Create(strFeedUrl, settings))
            {
                return XDocument.Load(reader);
            }
        }

        /// <summary>
        /// Returns true only when the newest feed record is dated after the main window's product
        /// date. Any request or parse failure yields false.
        /// </summary>
        private bool CheckForServicePack(int nProductId, string strVersionNumber)
        {
            bool bRet = false;
            try
            {
                // For kCADKON no request is made and the result is false.
                if (m_ParentPanel.MainWindow.CurrentApplication == eApplication.kCADKON)
                {
                    return bRet;
                }
                string strFeedUrl = "http://www.vendor.example/common/PFunctions/datapage.asp";
                strFeedUrl = strFeedUrl + "?ProductID=" + nProductId + "&Version=" + strVersionNumber;
                XDocument doc = LoadFeed(strFeedUrl);
                if (doc != null)
                {
                    string format = "dd/MM/yyyy";
                    // The product date and every DateEntered must match dd/MM/yyyy exactly; one
                    // bad value throws, which is caught, and the method returns false.
                    DateTime dtCurrent = DateTime.ParseExact(m_ParentPanel.MainWindow.ProductDate, format, CultureInfo.InvariantCulture);
                    // Records are sorted newest first by parsed date; a feed with no RECORD
                    // elements gives null and leaves the result false.
                    var lastUpdate = doc.Descendants("RECORD").OrderByDescending(o => DateTime.ParseExact(o.Element("DateEntered").Value, format, CultureInfo.InvariantCulture)).FirstOrDefault();
                    if (lastUpdate != null)
                    {
                        DateTime dt1 = DateTime.ParseExact(lastUpdate.Element("DateEntered").Value, format, CultureInfo.InvariantCulture);
                        // Example: product date 01/06/2015 and newest record 15/09/2015 gives
                        // Compare < 0, so a pack is reported.
                        if (DateTime.Compare(dtCurrent, dt1) < 0)
                        {
                            bRet = true;
                        }
                    }
                }
            }
            catch (Exception)
            {
            }
            return bRet;
        }

        /// <summary>
        /// Sets m_strLicenseInfo3 to a notice for the first upcoming or ongoing event in document
        /// order, or to the no-events text otherwise.
        /// </summary>
        private void CheckFNOAvailability()
        {
            bool bSomethingFound = false;
            try
            {
                string strFeedUrl = "http://www.vendor.example/Common/Info/availability.xml";
                XDocument doc = LoadFeed(strFeedUrl);
                if (doc != null)
                {
                    DateTime dtNow = DateTime.Now;
                    // Events that have already ended are skipped. Every branch that finds an event
                    // breaks out, so only the first matching event is reported.
                    foreach (var fnoEvent in doc.Descendants("FNOMantainanceEvent"))
                    {
                        // Malformed times come back as the default DateTime, so such an event
                        // looks already ended and is skipped. A missing Start or End element
                        // throws and ends the scan.
                        DateTime dtStart = GetDateTime(fnoEvent.Element("Start").Value); 
                        DateTime dtEnd = GetDateTime(fnoEvent.Element("End").Value);
                        bool bInTheFuture = false;
                        // Upcoming means now is before start; ongoing means start is at or before
                        // now and now is before end.
                        if (DateTime.Compare(dtNow, dtStart) < 0)
                        {
                            bInTheFuture = true;
                            bSomethingFound = true;
                        }
                        else if (DateTime.Compare(dtNow, dtEnd) < 0)
                        {
                            bSomethingFound = true;
                        }
                        if (bSomethingFound)
                        {
                            bool bAccidental = false;
                            // A missing or unparsable Accidental element leaves false, so the
                            // event is reported as planned.
                            bool.TryParse((string)fnoEvent.Element("Accidental"), out bAccidental);
                            if (bInTheFuture)
                            {
                                //Planned license maintenance from {0} till {1}.
                                this.m_strLicenseInfo3 = string.Format(m_ParentPanel.GetString(50, "Planned license maintenance from {0} till {1}."), dtStart.ToString(), dtEnd.ToString()); 
                                break;
                            }
                            else if (bAccidental)
                            {
                                //Ongoing unplanned license maintenance till {0}.
                                this.m_strLicenseInfo3 = string.Format(m_ParentPanel.GetString(52, "Ongoing unplanned license maintenance till {0}."), dtEnd.ToString());
                                break;
                            }
                            else
                            {
                                //Ongoing planned license maintenance till {0}.
                                this.m_strLicenseInfo3 = string.Format(m_ParentPanel.GetString(51, "Ongoing planned license maintenance till {0}."), dtEnd.ToString());
                                break;
                            }
                        }
                    }
                }
            }
            catch (Exception)
            {
            }
            // Also covers a failed download or parse, since the flag stays false when the catch is
            // hit before any event matches.
            if (!bSomethingFound)
            {
                m_strLicenseInfo3 = m_ParentPanel.GetString(49, "No license events found!"); //No license events found!
            }
        }

        /// <summary>
        /// Expects "month/day/year hours:minutes" in UTC and returns local time. For example
        /// "03/15/2016 14:30" splits into 03, 15, 2016, 14 and 30, giving 2016-03-15 14:30 UTC
        /// converted to local.
        /// </summary>
        private DateTime GetDateTime(string strDateTime)
        {
            DateTime dtRet = new DateTime();
            try
            {
                char[] charSeparators = new char[] { ' ', '/', ':' };
                string[] strarrDateTime = strDateTime.Split(charSeparators);
                // Any other part count, for example a value that includes seconds (six parts),
                // returns the default DateTime; parse or range errors do the same.
                if (strarrDateTime.Length == 5)
                {
                    int nYear = Int32.Parse(strarrDateTime[2]);
                    int nMonth = Int32.Parse(strarrDateTime[0]);
                    int nDay = Int32.Parse(strarrDateTime[1]);
                    int nHours = Int32.Parse(strarrDateTime[3]);
                    int nMinutes = Int32.Parse(strarrDateTime[4]);
                    dtRet = (new DateTime(nYear, nMonth, nDay, nHours, nMinutes, 0, DateTimeKind.Utc)).ToLocalTime();
                }
            }
            catch (Exception)
            {
            }
            return dtRet;
        }

        void tbSPInfo_MouseLeftButtonUp(object sender, MouseButtonEventArgs e)
        {
            try
            {
                // Opens the localized string whose id is 100 plus the current application's enum
                // value, the same id PanelAdvantages uses as the service-packs default.
                System.Diagnostics.Process.Start(m_ParentPanel.GetString(100 + (int)m_ParentPanel.MainWindow.CurrentApplication, ""));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Restyles all five blocks. Only the published-documents block keeps an underline style in
        /// both states.
        /// </summary>
        void OnParentPanelActivationStatusChanged(object sender, EventArgs e)
        {
            try
            {
                if (m_ParentPanel.IsActive)
                {
                    this.tbLicInfo1.Style = (Style)this.FindResource("TextBlockSimpleItemsOnActivePanel");
                    this.tbLicInfo2.Style = (Style)this.FindResource("TextBlockSimpleItemsOnActivePanel");
                    this.tbLicInfo3.Style = (Style)this.FindResource("TextBlockSimpleItemsOnActivePanel");
                    this.tbSPInfo.Style = (Style)this.FindResource("TextBlockSimpleItemsOnActivePanel");
                    this.tbPublishedDocuments.Style = (Style)this.FindResource("TextBlockWithUnderlineOnActivePanel");
                }
                else
                {
                    this.tbLicInfo1.Style = (Style)this.FindResource("TextBlockSimpleItems");
                    this.tbLicInfo2.Style = (Style)this.FindResource("TextBlockSimpleItems");
                    this.tbLicInfo3.Style = (Style)this.FindResource("TextBlockSimpleItems");
                    this.tbSPInfo.Style = (Style)this.FindResource("TextBlockSimpleItems");
                    this.tbPublishedDocuments.Style = (Style)this.FindResource("TextBlockWithUnderline");
                }
            }
            catch (Exception)
            {
            }
        }
    }
}
