/*
 * Fills the videos panel from a local XML list of video channels, then checks an online copy of
 * that list on a background worker. Only the channel whose id matches the current application is
 * shown, capped at five entries. When the online list's Date attribute is later than the local
 * one, its thumbnails are downloaded beside the local file and the local XML is overwritten. The
 * completion handler then clears the panel and reloads it from disk. The local date and the
 * found-newer flag are shared between the synchronous load and the worker.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Xml;
using System.Xml.Linq;
using System.ComponentModel;
using System.Net;
using System.Globalization;

namespace Welvidex.WelneRel
{
    public class PanelVideos : PanelCtrl
    {
        /// <summary>
        /// Local XML path; its folder is the base for thumbnail paths, both when loading and when
        /// saving downloads.
        /// </summary>
        private string m_strLinkToLocalXML = "";
        /// <summary>
        /// Date read from the local XML. It starts as the construction time, so if the local file
        /// cannot be read, only an online list dated later than that replaces it.
        /// </summary>
        private DateTime m_LocalXMLDate;
        /// <summary>
        /// Set by the worker after the online XML is saved locally; read by the completion handler
        /// to decide whether to reload.
        /// </summary>
        private bool m_bFoundNewerXMLOnline = false;
        private WebClient m_WebClient;
        public PanelVideos(MainWindow mainWindow) : base(mainWindow)
        {
            m_LocalXMLDate = DateTime.Now;
            PanelType = ePanel.kVideos;
            SetTitleImages("Videos.png", "Videos_Inactive.png");
            tbTitle.Text = GetString((int)eString.kC_StartWizard_Videos, "Videos");
            spCategories.Width = 75;  
        }
        /// <summary>
        /// Loads the local list synchronously so entries appear at once, then starts a worker with
        /// the online address as its argument. The order matters, because the worker compares
        /// against the date that the local load sets.
        /// </summary>
        public override void AddPanelVideos(string strLinkToLocalXML, string strLinkToOnlineXML)
        {
            try
            {
                m_strLinkToLocalXML = strLinkToLocalXML;
                InitilizeVideosFromXML(strLinkToLocalXML);
                BackgroundWorker worker = new BackgroundWorker();
                worker.DoWork += BackgroundDoWork1;
                worker.RunWorkerCompleted += BackgroundWorkCompleted1;
                worker.RunWorkerAsync(strLinkToOnlineXML);
            }
            catch (System.Exception)
            {
            }
        }
        /// <summary>
        /// Runs on the worker thread. It loads the online XML with DTDs ignored, parses its Date as
        /// MM/dd/yyyy in invariant culture, and acts only if that date is later than the local one.
        /// Any failure, such as an unreachable address or a missing attribute, is caught and ends
        /// the work before the local XML is replaced.
        /// </summary>
        private void BackgroundDoWork1(object sender, DoWorkEventArgs e)
        {
            try
            {
                string strLinkToOnlineXML = e.Argument as string;
                XmlReaderSettings readerSettings = new XmlReaderSettings();
                readerSettings.DtdProcessing = DtdProcessing.Ignore;
                XDocument xdocOnline;
                using (XmlReader reader = XmlReader.Create(strLinkToOnlineXML, readerSettings))
                {
                    xdocOnline = XDocument.Load(reader);
                }
                if (xdocOnline != null)
                {
                    string strOnlineDate = xdocOnline.Element("VideoChannels").Attribute("Date").Value;
                    string format = "MM/dd/yyyy";
                    DateTime onlineXMLDate = DateTime.ParseExact(strOnlineDate, format, CultureInfo.InvariantCulture);
                    if (DateTime.Compare(m_LocalXMLDate, onlineXMLDate) < 0)
                    {
                        // Folder prefixes including the trailing separator: forward slash for the
                        // online address, backslash for the local file. With no separator,
                        // LastIndexOf gives -1 and the prefix is empty.
                        string strOnlineBasepath = strLinkToOnlineXML.Substring(0, 1 + strLinkToOnlineXML.LastIndexOf("/"));
                        string strLocalLinkThumbnail = m_strLinkToLocalXML.Substring(0, 1 + m_strLinkToLocalXML.LastIndexOf("\\"));
                        m_WebClient = new WebClient();
                        string strOnlineThumbnail, strOnlineThumbnail1, strLocalPath;
                        foreach (var videoElem in xdocOnline.Descendants("Video"))
                        {
                            // Two spellings of the same relative path: with backslashes for the
                            // local file and with forward slashes for the download address. For
                            // example, thumbnail img/a.png is saved to the local folder plus
                            // img\a.png and fetched from the online base plus img/a.png.
                            strOnlineThumbnail = videoElem.Attribute("thumbnail").Value.Replace("/", "\\");
                            strOnlineThumbnail1 = videoElem.Attribute("thumbnail").Value.Replace("\\", "/");
                            // Skips any thumbnail whose path would resolve outside the local XML
                            // folder, such as one starting with ..\ that climbs above it.
                            if (!IsInsideFolder(strLocalLinkThumbnail, strLocalLinkThumbnail + strOnlineThumbnail))
                            {
                                continue;
                            }
                            // Creates the thumbnail's subfolder when it is missing, before
                            // downloading into it.
                            strLocalPath = System.IO.Directory.GetParent(strLocalLinkThumbnail + strOnlineThumbnail).FullName;
                            if (!System.IO.Directory.Exists(strLocalPath))
                            {
                                System.IO.Directory.CreateDirectory(strLocalPath);
                            }
                            m_WebClient.DownloadFile(strOnlineBasepath + strOnlineThumbnail1, strLocalLinkThumbnail + strOnlineThumbnail);
                        }
                        // The online XML replaces the local one only when the local file already
                        // exists, and only then is the reload flag set.
                        if (System.IO.File.Exists(m_strLinkToLocalXML))
                        {
                            xdocOnline.Save(m_strLinkToLocalXML);
                            m_bFoundNewerXMLOnline = true;
                        }
                    }
                }
            }
            catch (System.Exception)
            {
            }
        }
        /// <summary>
        /// Runs when the worker finishes. If new data was saved, it empties the default category
        /// and rebuilds it from the updated local file through the dispatcher. The worker is
        /// disposed in every case, outside the try.
        /// </summary>
        private void BackgroundWorkCompleted1(object sender, RunWorkerCompletedEventArgs e)
        {
            try
            {
                if (m_bFoundNewerXMLOnline)
                {
                    this.Dispatcher.Invoke(System.Windows.Threading.DispatcherPriority.Normal, new System.Action(() =>
                                  {
                                      ClearCategory(ePanelCategory.kDefault);
                                      InitilizeVideosFromXML(m_strLinkToLocalXML);
                                  }));
                }
            }
            catch (System.Exception)
            {
            }

            BackgroundWorker bgWorker = sender as BackgroundWorker;
            if (bgWorker != null)
            {
                bgWorker.Dispose();
            }
        }
        /// <summary>
        /// Reads the XML at the given path and records its Date as m_LocalXMLDate. It then adds up
        /// to five videos from the channel matching GetVideoChannelName, with thumbnails resolved
        /// against the XML's folder. A parse or I/O failure keeps whatever items were already
        /// added.
        /// </summary>
        private void InitilizeVideosFromXML(string strLinkToXml)
        {
            try
            {
                string strPath = strLinkToXml.Substring(0, strLinkToXml.LastIndexOf("\\") + 1);
                XDocument xdoc = XDocument.Load(strLinkToXml);
                if (xdoc != null)
                {
                    string strOnlineDate = xdoc.Element("VideoChannels").Attribute("Date").Value;
                    string format = "MM/dd/yyyy";
                    m_LocalXMLDate =  DateTime.ParseExact(strOnlineDate, format, CultureInfo.InvariantCulture);
                    foreach (var ch in xdoc.Descendants("VideoChannel"))
                    {
                        if (ch.Attribute("id").Value == GetVideoChannelName())
                        {
                            int nNrVids = ch.Descendants("Video").Count();
                            // Five or more videos in the channel switch the items to the smaller
                            // preview size. For example, 7 videos give smaller items, and only the
                            // first 5 are added.
                            bool bSmallerSize = nNrVids >= 5;
                            int nVid = 0;
                            foreach (var vid in ch.Descendants("Video"))
                            {
                                string strInfo = vid.Attribute("name").Value;
                                string strLink = vid.Element("Src").Value;
                                string strThumbnail = strPath + vid.Attribute("thumbnail").Value;
                                AddVideoItem(ePanelCategory.kDefault, strLink, strThumbnail, strInfo, bSmallerSize);
                                nVid++;
                                // Stops at the fifth item and narrows the category column from the
                                // constructor's 75 to 5.
                                if (nVid == 5)
                                {
                                    spCategories.Width = 5;
                                    break;
                                }
                            }
                        }
                    }
                }
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Tells whether strPath resolves strictly inside strBaseFolder. Both are made absolute,
        /// and the base gets a trailing backslash so that C:\data2 does not match base C:\data;
        /// case is ignored. For example, with base C:\data, the path C:\data\img\a.png gives true
        /// and C:\data\..\a.png gives false. The base folder itself also gives false, because the
        /// path must be longer. An empty base means the current directory.
        /// </summary>
        private static bool IsInsideFolder(string strBaseFolder, string strPath)
        {
            string strFullBase = System.IO.Path.GetFullPath(string.IsNullOrEmpty(strBaseFolder) ? "." : strBaseFolder);
            if (!strFullBase.EndsWith("\\"))
            {
                strFullBase += "\\";
            }
            string strFullPath = System.IO.Path.GetFullPath(strPath);
            return strFullPath.Length > strFullBase.Length && strFullPath.StartsWith(strFullBase, StringComparison.OrdinalIgnoreCase);
        }

        /// <summary>
        /// Maps the application reported by MainWindow to the VideoChannel id to show; any
        /// application not listed gets the same id as the first case.
        /// </summary>
        private string GetVideoChannelName()
        {
            string strChannel = "CADStartupPage";
            switch (this.MainWindow.CurrentApplication)
            {
                case eApplication.kAdvanceCAD:
                    strChannel = "CADStartupPage";
                    break;
                case eApplication.kAdvanceSteel:
                    strChannel = "ASStartupPage";
                    break;
                case eApplication.kAdvanceConcrete:
                    strChannel = "ACStartupPage";
                    break;
                case eApplication.kAdvanceDesign:
                    strChannel = "ADStartupPage";
                    break;
                case eApplication.kCADKON:
                    strChannel = "CADKONStartupPage";
                    break;
            }
            return strChannel;
        }
    }
}
