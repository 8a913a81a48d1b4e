using System;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Windows.Media.Imaging;

namespace Welvidex.WelneRel
{
    [Guid("5F15AABC-B66B-41A7-ABD0-9B585962DAE9")]
    [ComVisible(true)]
    public class BitmapUtils
    {
        /// <summary>
        /// Loads an embedded resource by name under the "Welvidex.WelneRel.Resources." prefix; on
        /// failure an empty, uninitialised image is returned rather than null.
        /// </summary>
        public static BitmapImage GetImageFromAppResources(string image)
        {
            BitmapImage logoImage = new BitmapImage();
            try
            {
                logoImage.BeginInit();
                logoImage.StreamSource = Assembly.GetExecutingAssembly().GetManifestResourceStream("Welvidex.WelneRel.Resources." + image);
                logoImage.EndInit();
            }
            catch (Exception)
            {
            }
            return logoImage;
        }
    }
}
