/*
 * Exposes the start page to a COM host. After SetStartPageManagerProxy and Initialize, which
 * creates the MainWindow owned by the host window and returns its handle, the host drives the page
 * through forwarding methods. Each forwarding call is ignored while no window exists and swallows
 * exceptions, so calls made before Initialize, or after a failed one, do nothing. Traffic in the
 * other direction, meaning user commands, DWG preview bitmaps and the registry path, goes out
 * through the host-supplied proxy. SetSize also caches the last geometry so ShowStartPage can
 * reapply it when the window is shown again.
 */
using System;
using System.Windows;
using System.Windows.Interop;
using System.Windows.Threading;
using System.Runtime.InteropServices;
using Microsoft.Win32;

namespace Welvidex.WelneRel
{
    [Guid("891B0A65-750F-4E34-8091-E63657B92992")]
    [ComVisible(true)]
    public class WelneRelManager : IWelneRelManager
    {
        /// <summary>
        /// Host callback interface. It is null until SetStartPageManagerProxy is called, and while
        /// null, IssueCommand and GetDWGPreviewBitmap do nothing.
        /// </summary>
        private IWelneRelManagerProxy m_StartPageManagerProxy;
        private MainWindow m_MainWindow;

        /// <summary>
        /// Last geometry passed to SetSize while a window existed; a zero width or height means
        /// there is nothing to restore.
        /// </summary>
        int m_nLeft = 0;
        int m_nTop = 0;
        int m_nWidth = 0;
        int m_nHeight = 0;

        #region IWelneRelManager Members

        public void SetStartPageManagerProxy(IWelneRelManagerProxy startPageManagerProxy)
        {
            m_StartPageManagerProxy = startPageManagerProxy;
        }

        /// <summary>
        /// handleWindow starts at 0 so that any failure reports a zero handle. EnsureHandle creates
        /// the Win32 window without showing it. This lets the host window be set as owner and the
        /// handle be returned as a 64-bit value before the first ShowStartPage.
        /// </summary>
        public void Initialize(long parentHwnd, int nLanguage, eApplication nApplication, string strProductDate, out long handleWindow)
        {
            handleWindow = 0;
            try
            {
                m_MainWindow = new MainWindow(this, nLanguage, nApplication, strProductDate);
                WindowInteropHelper helper = new WindowInteropHelper(m_MainWindow);
                helper.EnsureHandle();
                helper.Owner = new IntPtr(parentHwnd);
                handleWindow = helper.Handle.ToInt64();
            }
            catch (Exception) { }
        }
        
        /// <summary>
        /// ShouldBeVisible is set before Show so that MainWindow's visibility handler does not
        /// re-hide the window being shown. Hiding uses Visibility.Hidden rather than closing, so
        /// the same window and its panels survive for the next show. The cached size is reapplied
        /// only once SetSize has recorded a positive width and height.
        /// </summary>
        public void ShowStartPage(bool bShow)
        {
            try
            {
                if (m_MainWindow != null)
                {
                    m_MainWindow.ShouldBeVisible = bShow;
                    if (bShow)
                    {
                        m_MainWindow.Show();
                        m_MainWindow.Visibility = Visibility.Visible;
                        if (m_nHeight > 0 && m_nWidth > 0)
                        {
                            SetSize(m_nLeft, m_nTop, m_nWidth, m_nHeight);
                        }
                    }
                    else
                    {
                        m_MainWindow.Visibility = Visibility.Hidden;
                    }
                }
            }
            catch (Exception) { }
        }

        public void EnableStartPage(bool bEnable)
        {
            try
            {
                if (m_MainWindow != null)
                {
                    // IsEnabled is set directly when already on the window's UI thread, or
                    // marshalled there with a synchronous Invoke when called from another thread.
                    if (m_MainWindow.Dispatcher.CheckAccess())
                        m_MainWindow.IsEnabled = bEnable;
                    else
                        m_MainWindow.Dispatcher.Invoke(DispatcherPriority.Normal, new Action(delegate
                        {
                            m_MainWindow.IsEnabled = bEnable;
                        }));
                }
            }
            catch (Exception) { }
        }

        public void AddPanelCategory(ePanel nPanel, ePanelCategory nPanelCategory)
        {
            try
            {
                if (m_MainWindow != null)
                {
                    m_MainWindow.AddCategory(nPanel, nPanelCategory, "");
                }
            }
            catch (Exception) { }
        }

        public void AddPanelCustomCategory(ePanel nPanel, ePanelCategory nPanelCategory, string strData)
        {
            try
            {
                if (m_MainWindow != null)
                {
                    m_MainWindow.AddCategory(nPanel, nPanelCategory, strData);
                }
            }
            catch (Exception) { }
        }

        /// <summary>
        /// Same forwarding as AddPanelCustomCategory; both pass strData unchanged to
        /// MainWindow.AddCategory.
        /// </summary>
        public void AddPanelCategoryWithData(ePanel nPanel, ePanelCategory nPanelCategory, string strData)
        {
            try
            {
                if (m_MainWindow != null)
                {
                    m_MainWindow.AddCategory(nPanel, nPanelCategory, strData);
                }
            }
            catch (Exception) { }
        }

        public void SetCategorySubItemData(ePanel nPanel, ePanelCategory nPanelCategory, eCategorySubItem nSubItem, string strData)
        {
            try
            {
                if (m_MainWindow != null)
                {
                    m_MainWindow.SetCategorySubItemData(nPanel, nPanelCategory, nSubItem, strData);
                }
            }
            catch (Exception) { }
        }

        public void AddPanelItem(ePanel nPanel, ePanelCategory nPanelCategory, string strItemFullPath)
        {
            try
            {
                if (m_MainWindow != null)
                {
                    m_MainWindow.AddPanelItem(nPanel, nPanelCategory, strItemFullPath);
                }
            }
            catch (Exception) { }
        }

        public void AddPanelVideoItem(ePanel nPanel, ePanelCategory nPanelCategory, string strLink, string strImageFullPath, string strTitle)
        {
            try
            {
                if (m_MainWindow != null)
                {
                    m_MainWindow.AddPanelVideoItem(nPanel, nPanelCategory, strLink, strImageFullPath, strTitle);
                }
            }
            catch (Exception) { }
        }

        /// <summary>
        /// Values are cached only when the window exists, so a SetSize made before Initialize is
        /// not replayed by ShowStartPage.
        /// </summary>
        public void SetSize(int nLeft, int nTop, int nWidth, int nHeight)
        {
            try
            {
                if (m_MainWindow != null)
                {
                    m_nLeft = nLeft;
                    m_nTop = nTop;
                    m_nWidth = nWidth;
                    m_nHeight = nHeight;
                    m_MainWindow.Left = nLeft;
                    m_MainWindow.Top = nTop;
                    m_MainWindow.Width = nWidth;
                    m_MainWindow.Height = nHeight;
                }
            }
            catch (Exception) { }
        }

        public void IssueCommand(eCommands nCommand, string strData)
        {
            try
            {
                if (m_StartPageManagerProxy != null)
                {
                    m_StartPageManagerProxy.IssueCommand(nCommand, strData);
                }
            }
            catch (Exception) { }
        }

        public void SetSubtitle(string strSubtitle)
        {
            try
            {
                if (m_MainWindow != null)
                {
                    m_MainWindow.SetSubtitle(strSubtitle);
                }
            }
            catch (Exception) { }
        }

        public void ClearPanelCategory(ePanel nPanel, ePanelCategory nPanelCategory)
        {
            try
            {
                if (m_MainWindow != null)
                {
                    m_MainWindow.ClearPanelCategory(nPanel, nPanelCategory);
                }
            }
            catch (Exception) { }
        }

        public void AddPanelVideos(string strLinkToLocalXML, string strLinkToOnlineXML)
        {
            try
            {
                if (m_MainWindow != null)
                {
                    m_MainWindow.AddPanelVideos(strLinkToLocalXML, strLinkToOnlineXML);
                }
            }
            catch (Exception) { }
        }

        /// <summary>
        /// Returns the handle value produced by the host's proxy, or 0 when there is no proxy or
        /// the call fails.
        /// </summary>
        public Int64 GetDWGPreviewBitmap(string strFullFileName, int nWidth, int nHeight)
        {
            Int64 iStrHandle = 0;
            iStrHandle = 0;
            try
            {
                if (m_StartPageManagerProxy != null)
                {
                    iStrHandle = m_StartPageManagerProxy.GetDWGPreviewBitmap(strFullFileName, nWidth, nHeight);
                }
            }
            catch (Exception) { }
            return iStrHandle;
        }

        /// <summary>
        /// Unlike the other members, this has no catch, so a missing proxy or a proxy failure
        /// reaches the caller; MainWindow's checkbox handler catches it.
        /// </summary>
        public void GetDisplayStartPageRegistryPath(ref string strRegPath)
        {
            this.m_StartPageManagerProxy.GetDisplayStartPageRegistryPath(ref strRegPath);
        }
        #endregion
    }
}
