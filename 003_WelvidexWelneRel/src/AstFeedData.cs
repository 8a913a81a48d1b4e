/*
 * Holds one feed entry or channel header as a title, body text and link, exposed to COM.
 */
using System;
using System.Runtime.InteropServices;

namespace Welvidex.WelneRel
{
    [Guid("49C8E723-8506-49BA-B796-6557F25A499A")]
    [ComVisible(true)]
    public class AstFeedData
    {
        public string Title { get; set; }

        public string Data { get; set; }

        public string Url { get; set; }
    }
}
