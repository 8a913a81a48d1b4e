/*
 * Declares the COM-visible contract between a COM client and the start page: integer enums for
 * panels, categories, sub-items, commands and applications, and two interfaces whose GuidAttribute
 * fixes their interface IDs. IWelneRelManager is the side the client calls to initialize, fill,
 * size, show and enable the page. IWelneRelManagerProxy is the reverse side, used to send commands
 * back, request a preview bitmap and read a registry path. SetStartPageManagerProxy is how the
 * manager receives that proxy.
 */
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using Microsoft.Win32;
using System.Windows.Markup;
using System.Windows.Threading;
    
namespace Welvidex.WelneRel
{
    //**************************************************************************
    [ComVisible( true )]
    public enum ePanel : int
    {
        /// <summary>
        /// Enum values cross COM as plain ints, so inserting or reordering members shifts every
        /// later value and changes what existing callers mean; kMyProjects pins the start at 0.
        /// </summary>
        kMyProjects = 0,

        kSamples,
        kVideos,
        kResources,
        kAdvantages,
        kOnline
    }

    //**************************************************************************
    [ComVisible( true )]
    public enum eCategoryType : int
    {
        kLink = 0,
        kNormal
    }

    //**************************************************************************
    [ComVisible( true )]
    public enum eCommands : int
    {
        kNew = 0,
        kOpen,
        kOpenFile,
        kCustom1,
        kCustom2,
        kCustom3,
        kCustom4,
        kCustom5
    }

    //**************************************************************************
    [ComVisible( true )]
    public enum ePanelCategory : int
    {
        kDefault = 0,

        kOpen,
        kNew,
        kNotifications,
        kLicenseManagement,
        kGAM,
        kStartingGuide,
        kServicePacks,
        kDocumentation,
        kFAQs,
        kForum,
        kNews,
        kEvents,
        kWebResources,

        kCustomerProjects,

        kCustom1,
        kCustom2,
        kCustom3,
        kCustom4,
        kCustom5,

        // Content shown without an entry in the category list (PanelCtrl.AddCategory); added last
        // so the values above stay as the host sends them.
        kMain
    };

    //**************************************************************************
    [ComVisible( true )]
    public enum eCategorySubItem: int
    {
        kLicenseInfo1 = 0,
        kLicenseInfo2,
        kSPInfo,

        kPublishedDocuments,

        /// <summary>
        /// kYoutube through kLinkedIn are the six sub-items WebResourcesCtrl.SetSubItemData acts
        /// on. The four values before them are ignored there.
        /// </summary>
        kYoutube,
        kForum,
        kWordpress,
        kTwitter,
        kFacebook,
        kLinkedIn

    };

    //**************************************************************************
    [ComVisible( true )]
    public enum eApplication : int
    {
        kAdvanceCAD = 0,
        kAdvanceSteel,
        kAdvanceConcrete,
        kAdvanceDesign,

        kCADKON
    }

    //**************************************************************************
    [GuidAttribute( "9CA904E4-BD19-4E8E-A8C0-A6F12856162D" ), ComVisible( true ) ]
    public interface IWelneRelManager
    {
        void SetStartPageManagerProxy( IWelneRelManagerProxy startPageManagerProxy );

        /// <summary>
        /// parentHwnd and handleWindow are long, which is 64-bit in C# and wide enough for a window
        /// handle in either 32- or 64-bit processes; handleWindow is returned to the caller through
        /// out.
        /// </summary>
        void Initialize( long parentHwnd, int nLanguage, eApplication nApplication, string strProductDate, out long handleWindow );

        void ShowStartPage( bool bShow );

        void AddPanelCategory( ePanel nPanel, ePanelCategory nPanelCategory );
        void AddPanelCustomCategory( ePanel nPanel, ePanelCategory nPanelCategory, string strData );
        void AddPanelCategoryWithData( ePanel nPanel, ePanelCategory nPanelCategory, string strData );
        void SetCategorySubItemData( ePanel nPanel, ePanelCategory nPanelCategory, eCategorySubItem nSubItem, string strData);

        void AddPanelItem( ePanel nPanel, ePanelCategory nPanelCategory, string strItemFullPath );
        void AddPanelVideoItem( ePanel nPanel, ePanelCategory nPanelCategory, string strLink, string strImageFullPath, string strTitle );

        void SetSize( int nLeft, int nTop, int nWidth, int nHeight );

        /// <summary>
        /// IssueCommand has the same signature here and on the proxy, carrying an eCommands value
        /// and a free-form string in either direction.
        /// </summary>
        void IssueCommand( eCommands nCommand, string strData );
        void SetSubtitle( string strSubtitle );

        void ClearPanelCategory( ePanel nPanel, ePanelCategory nPanelCategory );

        void AddPanelVideos( string strLinkToLocalXML, string strLinkToOnlineXML);

        void EnableStartPage(bool bEnable);
    }

    //**************************************************************************
    [GuidAttribute( "57C10799-D04F-4D4C-AD18-0065334180CF" ), ComVisible( true ) ]
    public interface IWelneRelManagerProxy
    {
        IWelneRelManager GetStartPageManager();

        void IssueCommand( eCommands nCommand, string strData );

        long GetDWGPreviewBitmap( string strFullFileName, int nWidth, int nHeight );

        /// <summary>
        /// The path is passed by ref, so the callee writes the result into the caller's string
        /// variable instead of returning it.
        /// </summary>
        void GetDisplayStartPageRegistryPath( ref string strRegPath );
    }
}
