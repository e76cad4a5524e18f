using System;
using System.IO;

namespace QuaviNex
{
    public class ClsEmbebedImage
    {
        /// <summary>
        /// Returns an img tag that holds the PNG file as base64 data, so the page needs no other file.
        /// </summary>
        public static string GetImageTag(string path)
        {
            return "<img src=\"data:image/png;base64," + Convert.ToBase64String(File.ReadAllBytes(path)) + "\" />";
        }
    }
}
