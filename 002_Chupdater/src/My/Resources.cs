/*
 * Gives typed access to the Chupdater.Resources resource set embedded in this assembly. The
 * ResourceManager is built on first use and cached in a static field. Downloading returns the
 * stored byte array, looked up with resourceCulture; that field is never set here, so it stays
 * null and the current UI culture is used.
 */
namespace Chupdater.My.Resources
{
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Globalization;
using System.Resources;
using System.Runtime.CompilerServices;

    [StandardModule, GeneratedCode("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), DebuggerNonUserCode, CompilerGenerated, HideModuleName]
    internal sealed class Resources
    {
        private static ResourceManager resourceMan;
        private static CultureInfo resourceCulture;

        [EditorBrowsable(EditorBrowsableState.Advanced)]
        internal static ResourceManager ResourceManager
        {
            get
            {
                if (object.ReferenceEquals(resourceMan, null))
                {
                    resourceMan = new ResourceManager("Chupdater.Resources", typeof(Resources).Assembly);
                }
                return resourceMan;
            }
        }

        internal static byte[] Downloading
        {
            get
            {
                // When no resource has that name, GetObject yields null and the cast passes it
                // through, so the property returns null.
                return (byte[]) ResourceManager.GetObject("Downloading", resourceCulture);
            }
        }
    }
}
