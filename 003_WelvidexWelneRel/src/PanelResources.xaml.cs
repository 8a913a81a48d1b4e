/*
 * Sets up the base panel as the resources panel, with its type, active and inactive title images,
 * and localized title with fallback.
 */
using System.Windows;
using System.Windows.Controls;

namespace Welvidex.WelneRel
{
    public class PanelResources : PanelCtrl
    {
        public PanelResources(MainWindow mainWindow)
            : base(mainWindow)
        {
            PanelType = ePanel.kResources;
            SetTitleImages("Resources.png", "Resources_Inactive.png");
            tbTitle.Text = GetString((int)eString.kC_StartWizard_Resources, "Resources");
        }
    }
}
