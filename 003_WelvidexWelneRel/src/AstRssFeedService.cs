/*
 * Produces display entries for a feed. GetLatest downloads and parses RSS XML when the address
 * starts with "http", and otherwise returns one placeholder entry built from the static offline
 * strings. Either path also sets Channel, to the channel title, an exception message or
 * TitleOffline. The proxy credentials, the offline texts and the IsOnLeftSide layout flag are
 * static, so a value set once is shared by every instance and must be set before GetLatest is
 * called.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Xml.Linq;
using System.IO;

namespace Welvidex.WelneRel
{

    public class AstRssFeedService
    {
        private string _feedCategory;
        private string _feedAddress;
        private static string _userName;
        private static string _password;

        /// <summary>
        /// Shared by every instance. FormatTitle reads it to put the date after the title when true
        /// and before it when false.
        /// </summary>
        static bool m_bIsOnLeftSide = true;
        public string Channel
        {
            get { return _feedCategory; }
            set { _feedCategory = value; }
        }

        public string FeedUrl
        {
            get { return _feedAddress; }
            set { _feedAddress = value; }
        }

        public static string UserName {
            get { return _userName; }
            set { _userName = value; }
        }

        public static string Password
        {
            get { return _password; }
            set { _password = value; }
        }

        public static bool IsOnLeftSide
        {
            get { return m_bIsOnLeftSide; }
            set { m_bIsOnLeftSide = value; }
        }

        public static string FeedOffline
        {
            get { return m_strFeedOffline; }
            set { m_strFeedOffline = value; }
        }


        public static string TitleOffline
        {
            get { return m_strTitleOffline; }
            set { m_strTitleOffline = value; }
        }

        public static string OfflineLink
        {
            get { return m_strOfflineLink; }
            set { m_strOfflineLink = value; }
        }

        static string m_strFeedOffline = "";

        static string m_strTitleOffline = "";

        static string m_strOfflineLink = "";

        public AstRssFeedService(string strFeedUrl) {
            _feedAddress = strFeedUrl;
        }

        /// <summary>
        /// Reads the whole response as one XML document, takes the first channel's title for
        /// Channel, and maps the first five item elements, in document order, to entries. Any
        /// failure is caught, the exception message is left in Channel and null is returned instead
        /// of a partial list. Failures include network errors, malformed XML, a missing title,
        /// description, link or pubDate element, or a date that cannot be parsed.
        /// </summary>
        private List<AstFeedData> DownloadFeedData()
        {
            try
            {
                WebRequest req = WebRequest.Create(_feedAddress);
                WebProxy proxy = WebProxy.GetDefaultProxy();
                // The proxy, its credentials and the 5000 ms timeout are applied only when a
                // default proxy address is configured; without one the request keeps its own
                // defaults.
                if (proxy.Address != null)
                {
                    NetworkCredential myCreds = new NetworkCredential(_userName, _password);
                    proxy.Credentials = myCreds;
                    req.Proxy = proxy;
                    req.Timeout = 5000;
                }

                HttpWebResponse response = (HttpWebResponse)req.GetResponse();
                StreamReader reader = new StreamReader(response.GetResponseStream());

                XDocument xmlDoc = XDocument.Parse(reader.ReadToEnd());

                List<AstFeedData> feedChannel = (from channelItem in xmlDoc.Descendants("channel")
                                                 select new AstFeedData
                                                 {
                                                     Title = channelItem.Element("title").Value,
                                                     Data = channelItem.Element("description").Value,
                                                     Url = channelItem.Element("link").Value
                                                 }).Take(1).ToList();

                // With no channel element the list is empty and this index throws, which the catch
                // below turns into a null result.
                Channel = feedChannel[0].Title;

                List<AstFeedData> feedData = (from item in xmlDoc.Descendants("item")
                                              select new AstFeedData
                                              {
                                                  Title = FormatTitle(item.Element("pubDate").Value, item.Element("title").Value),
                                                  Data = item.Element("description").Value,
                                                  Url = item.Element("link").Value
                                              }).Take(5).ToList();

                return feedData;
            }
            catch (Exception e)
            {
                Channel = e.Message;
                return null;
            }
        }

        /// <summary>
        /// Cuts titles longer than 50 characters to their first 50 plus "...", so a 60-character
        /// title becomes 53 characters. It then adds the date in the current culture's short
        /// format, with the bullet at the end when IsOnLeftSide is true and at the start otherwise.
        /// </summary>
        private string FormatTitle(string date, string titleValue)
        {
            string strTitle = titleValue;
            if (strTitle.Length > 50)
            {
                strTitle = strTitle.Substring(0, 50) + "...";
            }
            if (IsOnLeftSide)
            {
                string rightPart = " [" + DateTime.Parse(date).ToShortDateString() + "]•";
                return strTitle + rightPart;
            }
            else
            {
                string leftPart = "•[" + DateTime.Parse(date).ToShortDateString() + "]  ";
                return leftPart + strTitle;
            }
        }

        /// <summary>
        /// Builds the single fallback entry: its title comes from FeedOffline, both Data and Url
        /// come from OfflineLink, and Channel takes TitleOffline.
        /// </summary>
        private List<AstFeedData> ReadLocalFeedData()
        {
            List<AstFeedData> feedData = new List<AstFeedData>();
            this._feedCategory = TitleOffline;
            AstFeedData aFeedData = new AstFeedData();
            aFeedData.Title = FeedOffline;
            aFeedData.Data = aFeedData.Url = m_strOfflineLink;
            feedData.Add(aFeedData);
            return feedData;
        }
        
        public List<AstFeedData> GetLatest()
        {
            // The check is case-sensitive and also matches "https". Any other address takes the
            // offline branch, which never reads the address.
            if (_feedAddress.StartsWith("http"))
            {
                return DownloadFeedData();


            }
            else
            {
                return ReadLocalFeedData();
            }

        }
    }
}
