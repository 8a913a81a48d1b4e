using System;
using System.IO;

namespace Welvidex.WelneRel
{
    /// <summary>
    /// Where the category buttons find the programs they start when the host gave no path: the
    /// licence utility and the management tools (GAM) installed beside the host program. The
    /// caller starts the file only if it exists.
    /// </summary>
    public static class Utils
    {
        public static string GetLicenceUtilityPath()
        {
            return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LicenceUtility.exe");
        }

        public static string GetGAMPath()
        {
            return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GAM.exe");
        }
    }
}
