namespace Welvidex.WelneRel
{
    //**************************************************************************
    // Ids of the start page's own texts and feed addresses; the panels also pass plain numbers
    // (3, 24, 45-53, and 100-134 for the per-application links), which these ranges stay clear of.
    public enum eString : int
    {
        kC_MyProjects = 200,
        kC_StartWizard_Samples,
        kC_StartWizard_Videos,
        kC_StartWizard_Resources,
        kC_StartWizard_Online,
        kC_StartWizard_New,
        kC_StartWizard_Open,
        kC_StartWizard_Notifications,
        kC_StartWizard_LicenseManagement,
        kC_StartWizard_GAM,
        kC_StartWizard_StartingGuide,
        kC_StartWizard_ServicePacks,
        kC_StartWizard_Documentation,
        kC_StartWizard_Faqs,
        kC_StartWizard_Forum,
        kC_StartWizard_News,
        kC_StartWizard_Events,
        kC_StartWizard_WebResources,
        kC_StartWizard_CustomerProjects,
        kC_RSS_News,
        kC_RSS_Events,
        kC_RSS_CustomerProjects,
        kC_RSS_TitleOffline,
        kC_RSS_FeedOffline
    }

    //**************************************************************************
    // Ids of the web-resources block: the vendor site, the social-media and product links, and
    // the disclaimer.
    public enum eStartPageStrings : int
    {
        kWS_WelvidexWeb = 300,
        kWS_WelvidexWeb_URL,
        kWS_Facebook_URL,
        kWS_Twitter_URL,
        kWS_Wordpress_URL,
        kWS_Forum_URL,
        kWS_Youtube_URL,
        kWS_LinkedIn_URL,
        kWS_AdvanceSteel_URL,
        kWS_AdvanceConcrete_URL,
        kWS_AdvanceDesign_URL,
        kWS_AdvanceCAD_URL,
        kDisclaimer
    }

    //**************************************************************************
    /// <summary>
    /// The start page's string table for the language the host passes to Initialize. The
    /// translated tables are not in this repository, so no id has an entry and every lookup gives
    /// the caller's default: the English text, or the address, written beside each call.
    /// </summary>
    public class Strings
    {
        public Strings(int nLanguage)
        {
        }

        public string GetString(int nId, string strDefault)
        {
            return strDefault;
        }
    }
}
