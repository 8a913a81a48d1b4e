/*
 * Builds a row of link icons plus a text link whose targets come from the parent panel's string
 * table, with each GetString call given a key and a fallback text. The constructor fills each
 * element's Tag and ToolTip with the same URL, loads every icon in its inactive image, adjusts
 * alignment for a left-side panel, and then subscribes to the parent's activation event, calling
 * the handler once so the styles match the current state. A click passes the element's Tag to
 * Process.Start. The hover handlers swap each icon between its active and inactive bitmap.
 * SetSubItemData lets the host replace the social-media URLs after construction.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Welvidex.WelneRel
{
    /// <summary>
    /// Interaction logic for WebResourcesCtrl.xaml
    /// </summary>
    public partial class WebResourcesCtrl : UserControl
    {
        //******************************************************************************
        public WebResourcesCtrl( PanelCtrl parentPanel )
        {
            // InitializeComponent must run first because it creates the named elements from the
            // XAML, and every line below uses them.
            InitializeComponent();

            // Stored before any GetString call, since all of those calls go through this field;
            // the activation handler also reads the panel state through it.
            m_ParentPanel = parentPanel;

            // The text link gets its visible label, its Tag (the click target) and its ToolTip
            // separately, so the URL key is looked up twice and both lookups must keep the same
            // key and fallback.
            tbWelvidexWeb.Text = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_WelvidexWeb, "WELVIDEX web" );
            tbWelvidexWeb.Tag = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_WelvidexWeb_URL,     "www.vendor.example/en/" );
            tbWelvidexWeb.ToolTip = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_WelvidexWeb_URL, "www.vendor.example/en/" );

            // The Tag holds the URL that Image_MouseLeftButtonUp opens. SetSubItemData can later
            // overwrite it for the six social-media icons, but not for the four imgAdvance icons
            // or the text link.
            imgFacebook.Tag = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_Facebook_URL, "http://www.facebook.com/VendorGroup" );
            imgTwitter.Tag  = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_Twitter_URL,  "http://twitter.com/Vendor_Group"     );
            imgWordpress.Tag = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_Wordpress_URL, "http://engineering-blog.example/"   );
            imgForum.Tag    = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_Forum_URL,    "http://www.vendor.example/en/forum_index.asp" );
            imgYoutube.Tag  = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_Youtube_URL,  "http://www.youtube.com/user/VendorChannel"       );

            imgAdvanceSteel.Tag  = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_AdvanceSteel_URL, "http://www.vendor.example/en/as.asp" );
            imgAdvanceConcrete.Tag = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_AdvanceConcrete_URL, "http://www.vendor.example/en/ac.asp" );
            imgAdvanceDesign.Tag  = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_AdvanceDesign_URL, "http://www.vendor.example/en/ad_main.asp" );
            imgAdvanceCAD.Tag = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_AdvanceCAD_URL, "http://www.vendor.example/en/aa.asp" );

            imgLinkedIn.Tag = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_LinkedIn_URL, "http://www.linkedin.com/groups?gid=1234567" );

            // ToolTips repeat the keys and fallbacks used for the Tags above, so a URL changed in
            // only one place would make the hover text differ from what a click opens.
            imgFacebook.ToolTip = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_Facebook_URL, "http://www.facebook.com/VendorGroup" );
            imgTwitter.ToolTip  = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_Twitter_URL,  "http://twitter.com/Vendor_Group"     );
            imgWordpress.ToolTip = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_Wordpress_URL, "http://engineering-blog.example/"   );
            imgForum.ToolTip    = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_Forum_URL,    "http://www.vendor.example/en/forum_index.asp" );
            imgYoutube.ToolTip  = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_Youtube_URL,  "http://www.youtube.com/user/VendorChannel"       );

            imgAdvanceSteel.ToolTip  = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_AdvanceSteel_URL, "http://www.vendor.example/en/as.asp" );
            imgAdvanceConcrete.ToolTip = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_AdvanceConcrete_URL, "http://www.vendor.example/en/ac.asp" );
            imgAdvanceDesign.ToolTip  = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_AdvanceDesign_URL,  "http://www.vendor.example/en/ad_main.asp" );
            imgAdvanceCAD.ToolTip = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_AdvanceCAD_URL, "http://www.vendor.example/en/aa.asp" );

            imgLinkedIn.ToolTip = m_ParentPanel.GetString( ( int )eStartPageStrings.kWS_LinkedIn_URL, "http://www.linkedin.com/groups?gid=1234567" );

            // Icons start in their inactive image; each MouseEnter handler below loads the same
            // file name without the _Inactive suffix, and each MouseLeave handler restores exactly
            // this image.
            imgLinkedIn.Source  = BitmapUtils.GetImageFromAppResources( "LinkedIn_Inactive.png"  );
            imgFacebook.Source  = BitmapUtils.GetImageFromAppResources( "Facebook_Inactive.png"  );
            imgTwitter.Source   = BitmapUtils.GetImageFromAppResources( "Twitter_Inactive.png"   );
            imgWordpress.Source  = BitmapUtils.GetImageFromAppResources( "Wordpress_Inactive.png"  );
            imgForum.Source     = BitmapUtils.GetImageFromAppResources( "Forum_Inactive.png"     );
            imgYoutube.Source   = BitmapUtils.GetImageFromAppResources( "Youtube_Inactive.png"   );

            imgAdvanceSteel.Source  = BitmapUtils.GetImageFromAppResources( "AdvanceSteel_Inactive.png"  );
            imgAdvanceConcrete.Source = BitmapUtils.GetImageFromAppResources( "AdvanceConcrete_Inactive.png"  );
            imgAdvanceDesign.Source  = BitmapUtils.GetImageFromAppResources( "AdvanceDesign_Inactive.png"   );
            imgAdvanceCAD.Source = BitmapUtils.GetImageFromAppResources( "AdvanceCAD_Inactive.png" );

            // The footer text; its style is chosen later by OnParentPanelActivationStatusChanged
            // together with the text link's style.
            disclaimer.Text = m_ParentPanel.GetString(( int )eStartPageStrings.kDisclaimer, "Autodesk Advance Steel and Autodesk Advance Concrete are registered trademarks of Autodesk, Inc.");

            // On the left side the parent panel mirrors its content (RightToLeft); the rows are set
            // back to LeftToRight so they read in order, then pushed to the right edge so the content
            // lines up against the centre of the start page. The right side keeps the XAML defaults.
            if( m_ParentPanel.IsOnLeftSide )
            {
                spItems.FlowDirection = FlowDirection.LeftToRight;
                tbWelvidexWeb.TextAlignment = TextAlignment.Right;
                spSocialMedia.HorizontalAlignment = HorizontalAlignment.Right;
                spGrBIM.HorizontalAlignment = HorizontalAlignment.Right;
            }

            // Subscribing keeps the styles in step with later activation changes. The direct call
            // applies the current state right away, and passing null EventArgs is harmless because
            // the handler never reads its arguments.
            m_ParentPanel.PanelActivationStatusChanged += OnParentPanelActivationStatusChanged;
            OnParentPanelActivationStatusChanged( m_ParentPanel, null );
        }

        //**************************************************************************
        // Eventhandler: Imaga -> MouseLeftButtonUp
        // Opens an url in browser
        private void Image_MouseLeftButtonUp( object sender, MouseButtonEventArgs e )
        {
            // Shared by every icon: the sender's Tag string goes to Process.Start, which hands it
            // to the shell so a URL opens in the default browser. A null Tag does nothing. If the
            // sender is not an Image, the as-cast yields null and throws; that exception and any
            // launch failure are swallowed by the empty catch.
            try
            {
                object oTag = ( sender as Image ).Tag;
                if( oTag != null )
                {
                    System.Diagnostics.Process.Start( oTag.ToString() );
                }
            }
            catch( Exception )
            {
            }
        }

        /// <summary>
        /// Same flow as the image handler, but for tbWelvidexWeb, whose Tag is only ever set in the
        /// constructor.
        /// </summary>
        private void TextBlock_MouseLeftButtonUp( object sender, MouseButtonEventArgs e )
        {
            try
            {
                object oTag = ( sender as TextBlock ).Tag;
                if( oTag != null)
                {
                    System.Diagnostics.Process.Start( oTag.ToString() );
                }
            }
            catch( Exception )
            {
            }
        }

        /// <summary>
        /// If the resource lookup throws, the assignment never happens and the icon keeps its
        /// current image rather than letting the exception escape from a mouse event.
        /// </summary>
        private void imgYoutube_MouseEnter(object sender, MouseEventArgs e)
        {
            try
            {
                imgYoutube.Source = BitmapUtils.GetImageFromAppResources( "Youtube.png" );
            }
            catch( Exception )
            {
            }
        }

        /// <summary>
        /// Restores the inactive image loaded in the constructor, so the icon looks the same after
        /// hovering as before.
        /// </summary>
        private void imgYoutube_MouseLeave(object sender, MouseEventArgs e)
        {
            try
            {
                imgYoutube.Source = BitmapUtils.GetImageFromAppResources( "Youtube_Inactive.png" );
            }
            catch( Exception )
            {
            }
        }

        /// <summary>
        /// Same enter/leave pair as imgYoutube, for imgForum.
        /// </summary>
        private void imgForum_MouseEnter(object sender, MouseEventArgs e)
        {
            try
            {
                imgForum.Source = BitmapUtils.GetImageFromAppResources( "Forum.png" );
            }
            catch( Exception )
            {
            }
        }

        private void imgForum_MouseLeave(object sender, MouseEventArgs e)
        {
            try
            {
                imgForum.Source = BitmapUtils.GetImageFromAppResources( "Forum_Inactive.png" );
            }
            catch( Exception )
            {
            }
        }

        /// <summary>
        /// Hover pair for imgWordpress; the file names must match the constructor's inactive image
        /// to avoid a mismatch after the pointer leaves.
        /// </summary>
        private void imgWordpress_MouseEnter(object sender, MouseEventArgs e)
        {
            try
            {
                imgWordpress.Source = BitmapUtils.GetImageFromAppResources( "Wordpress.png" );
            }
            catch( Exception )
            {
            }
        }

        private void imgWordpress_MouseLeave(object sender, MouseEventArgs e)
        {
            try
            {
                imgWordpress.Source = BitmapUtils.GetImageFromAppResources( "Wordpress_Inactive.png" );
            }
            catch( Exception )
            {
            }
        }

        private void imgTwitter_MouseEnter(object sender, MouseEventArgs e)
        {
            try
            {
                imgTwitter.Source = BitmapUtils.GetImageFromAppResources( "Twitter.png" );
            }
            catch( Exception )
            {
            }
        }

        private void imgTwitter_MouseLeave(object sender, MouseEventArgs e)
        {
            try
            {
                imgTwitter.Source = BitmapUtils.GetImageFromAppResources( "Twitter_Inactive.png" );
            }
            catch( Exception )
            {
            }
        }

        private void imgFacebook_MouseEnter(object sender, MouseEventArgs e)
        {
            try
            {
                imgFacebook.Source = BitmapUtils.GetImageFromAppResources( "Facebook.png" );
            }
            catch( Exception )
            {
            }
        }

        private void imgFacebook_MouseLeave(object sender, MouseEventArgs e)
        {
            try
            {
                imgFacebook.Source = BitmapUtils.GetImageFromAppResources( "Facebook_Inactive.png" );
            }
            catch( Exception )
            {
            }
        }

        private void imgLinkedIn_MouseEnter(object sender, MouseEventArgs e)
        {
            try
            {
                imgLinkedIn.Source = BitmapUtils.GetImageFromAppResources( "LinkedIn.png" );
            }
            catch( Exception )
            {
            }
        }

        private void imgLinkedIn_MouseLeave(object sender, MouseEventArgs e)
        {
            try
            {
                imgLinkedIn.Source = BitmapUtils.GetImageFromAppResources( "LinkedIn_Inactive.png" );
            }
            catch( Exception )
            {
            }
        }

        /// <summary>
        /// The four imgAdvance icons have hover pairs like the social-media icons but are not
        /// reachable from SetSubItemData, so their URLs come only from the string table.
        /// </summary>
        private void imgAdvanceSteel_MouseEnter(object sender, MouseEventArgs e)
        {
            try
            {
                imgAdvanceSteel.Source = BitmapUtils.GetImageFromAppResources( "AdvanceSteel.png" );
            }
            catch( Exception )
            {
            }
        }

        private void imgAdvanceSteel_MouseLeave(object sender, MouseEventArgs e)
        {
            try
            {
                imgAdvanceSteel.Source = BitmapUtils.GetImageFromAppResources( "AdvanceSteel_Inactive.png" );
            }
            catch( Exception )
            {
            }
        }

        private void imgAdvanceConcrete_MouseEnter(object sender, MouseEventArgs e)
        {
            try
            {
                imgAdvanceConcrete.Source = BitmapUtils.GetImageFromAppResources( "AdvanceConcrete.png" );
            }
            catch( Exception )
            {

            }
        }

        private void imgAdvanceConcrete_MouseLeave(object sender, MouseEventArgs e)
        {
            try
            {
                imgAdvanceConcrete.Source = BitmapUtils.GetImageFromAppResources( "AdvanceConcrete_Inactive.png" );
            }
            catch( Exception )
            {

            }
        }

        private void imgAdvanceDesign_MouseEnter(object sender, MouseEventArgs e)
        {
            try
            {
                imgAdvanceDesign.Source = BitmapUtils.GetImageFromAppResources( "AdvanceDesign.png" );
            }
            catch( Exception )
            {

            }
        }

        private void imgAdvanceDesign_MouseLeave(object sender, MouseEventArgs e)
        {
            try
            {
                imgAdvanceDesign.Source = BitmapUtils.GetImageFromAppResources( "AdvanceDesign_Inactive.png" );
            }
            catch( Exception )
            {

            }
        }

        private void imgAdvanceCAD_MouseEnter(object sender, MouseEventArgs e)
        {
            try
            {
                imgAdvanceCAD.Source = BitmapUtils.GetImageFromAppResources( "AdvanceCAD.png" );
            }
            catch( Exception )
            {

            }
        }

        private void imgAdvanceCAD_MouseLeave(object sender, MouseEventArgs e)
        {
            try
            {
                imgAdvanceCAD.Source = BitmapUtils.GetImageFromAppResources( "AdvanceCAD_Inactive.png" );
            }
            catch( Exception )
            {

            }
        }

        //**************************************************************************
        public void SetSubItemData(eCategorySubItem nSubItem, string strData)
        {
            // Lets the host replace a link after construction: the same string becomes the Tag
            // (what a click opens) and the ToolTip. Only kYoutube through kLinkedIn are handled;
            // kLicenseInfo1, kLicenseInfo2, kSPInfo, kPublishedDocuments and any other value fall
            // through the switch and change nothing. A null strData clears the link, and a later
            // click then does nothing because the click handler skips a null Tag.
            try
            {
                switch( nSubItem )
                {
                    case eCategorySubItem.kYoutube: imgYoutube.Tag = strData;  imgYoutube.ToolTip = strData;
                        break;
                    case eCategorySubItem.kForum: imgForum.Tag = strData;  imgForum.ToolTip = strData;
                        break;
                    case eCategorySubItem.kWordpress: imgWordpress.Tag = strData;  imgWordpress.ToolTip = strData;
                        break;
                    case eCategorySubItem.kTwitter: imgTwitter.Tag = strData;  imgTwitter.ToolTip = strData;
                        break;
                    case eCategorySubItem.kFacebook: imgFacebook.Tag = strData;  imgFacebook.ToolTip = strData;
                        break;
                    case eCategorySubItem.kLinkedIn: imgLinkedIn.Tag = strData;  imgLinkedIn.ToolTip = strData;
                        break;

                }
            }
            catch( Exception )
            {
                
            }
        }

        //**************************************************************************
        private void OnParentPanelActivationStatusChanged( object sender, EventArgs e )
        {
            try
            {
                // Picks one of two style pairs according to IsActive. FindResource throws when a
                // key cannot be resolved; the catch then leaves any style not yet assigned as it
                // was, so one element can change while the other does not.
                if( m_ParentPanel.IsActive )
                {
                    tbWelvidexWeb.Style = ( Style )FindResource( "TextBlockWithUnderlineOnActivePanel" );
                    disclaimer.Style = ( Style )FindResource( "FooterOnActivePanel" );
                }
                else
                {
                    tbWelvidexWeb.Style = ( Style )FindResource( "TextBlockWithUnderline" );
                    disclaimer.Style = ( Style )FindResource( "FooterInactive" );
                }
            }
            catch( Exception )
            {

            }
        }


        /// <summary>
        /// Set once in the constructor and never reassigned; the activation handler reads IsActive
        /// through it each time the parent raises the event.
        /// </summary>
        private PanelCtrl m_ParentPanel;
    }
}
