/*
 * Sets up the base panel as the online panel, with its type, active and inactive title images, and
 * localized title.
 */
using System.Windows;
using System.Windows.Controls;

namespace Welvidex.WelneRel
{
    public class PanelOnline : PanelCtrl
    {
        public PanelOnline(MainWindow mainWindow)
            : base(mainWindow)
        {
            PanelType = ePanel.kOnline;
            SetTitleImages("Online.png", "Online_Inactive.png");
            tbTitle.Text = GetString((int)eString.kC_StartWizard_Online, "Online");
        }
    }
}
