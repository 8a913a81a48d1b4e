/*
 * Advantages panel: it sets its type, title images and title text, and it fills a per-application
 * localized default for categories added without data before handing them to PanelCtrl.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;

namespace Welvidex.WelneRel
{
    public class PanelAdvantages : PanelCtrl
    {
        public PanelAdvantages(MainWindow mainWindow)
            : base(mainWindow)
        {
            this.PanelType = ePanel.kAdvantages;
            SetTitleImages("Advantages.png", "Advantages_Inactive.png");
            this.tbTitle.Text = GetString(3, "Advantages"); //"Advantages"
        }

        /// <summary>
        /// Defaults are only looked up when strData1 is null or empty; passed-in data is used
        /// unchanged.
        /// </summary>
        public override PanelCategoryCtrl AddCategory(ePanelCategory nPanelCategory, string strData1)
        {
            PanelCategoryCtrl ctrlCateg = null;
            try
            {
                if (string.IsNullOrEmpty(strData1))
                {
                    //Button text local default values
                    switch (nPanelCategory)
                    {
                        case ePanelCategory.kServicePacks:
                            // String ids are grouped in tens per category, with the application's
                            // enum value as offset. For example, application value 2 with kFAQs
                            // gives id 122. Enum values of 10 or more would spill into the next
                            // category's ids.
                            strData1 = GetString(100 + (int)this.MainWindow.CurrentApplication, "");
                            break;
                        case ePanelCategory.kDocumentation:
                            strData1 = GetString(110 + (int)this.MainWindow.CurrentApplication, "");
                            break;
                        case ePanelCategory.kFAQs:
                            strData1 = GetString(120 + (int)this.MainWindow.CurrentApplication, "");
                            break;
                        case ePanelCategory.kForum:
                            strData1 = GetString(130 + (int)this.MainWindow.CurrentApplication, "");
                            break;
                        default:
                            break;
                    }
                }
                // The base returns the existing control for a category already added and ignores
                // the new data.
                ctrlCateg = base.AddCategory(nPanelCategory, strData1);
            }
            catch (Exception)
            {
            }
            return ctrlCateg;
        }
    }
}
