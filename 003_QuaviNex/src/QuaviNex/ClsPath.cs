using System;

namespace QuaviNex
{
    public class ClsPath
    {
        /// <summary>
        /// Full path of a file in the application's folder, where the library and its PrintTemplate.html are.
        /// </summary>
        public static string GetFullPathOnAppFolder(string fileName)
        {
            return System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, fileName);
        }
    }
}
