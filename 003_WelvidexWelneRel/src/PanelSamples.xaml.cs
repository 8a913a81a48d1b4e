/*
 * Sets up the base panel as the samples panel, with its type, title images, localized title with
 * fallback, and a 75-wide category column.
 */
using System.Windows;
using System.Windows.Controls;

namespace Welvidex.WelneRel
{
    public class PanelSamples : PanelCtrl
    {
        public PanelSamples(MainWindow mainWindow)
            : base(mainWindow)
        {
            PanelType = ePanel.kSamples;
            SetTitleImages("Samples.png", "Samples_Inactive.png");
            tbTitle.Text = GetString((int)eString.kC_StartWizard_Samples, "Samples");
            spCategories.Width = 75;
        }
    }
}
