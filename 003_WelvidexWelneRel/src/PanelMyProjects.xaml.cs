/*
 * Sets up the base panel as the projects panel, with its type, title images, localized title and a
 * 75-wide category column.
 */
namespace Welvidex.WelneRel
{
	public class PanelMyProjects : PanelCtrl
	{
        public PanelMyProjects(MainWindow mainWindow) : base(mainWindow)
        {
            PanelType = ePanel.kMyProjects;
            SetTitleImages("MyProjects.png", "MyProjects_Inactive.png");
            tbTitle.Text = GetString((int)eString.kC_MyProjects, "My Projects");
            spCategories.Width = 75;   
        }
    }
}
