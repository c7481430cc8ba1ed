/*
 * Builds one ResourceManager for "cylerix.Eyes" on first use and keeps it in resourceMan, so no
 * setup call is needed before reading a bitmap. Each image property asks that manager for its
 * resource by name, using whatever culture is stored in Culture. While Culture is null, lookups
 * fall back to the current UI culture, and setting it changes every later lookup.
 */
namespace cylerix
{
    using System.CodeDom.Compiler;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Drawing;
    using System.Globalization;
    using System.Resources;

    /// <summary>
    /// Strongly typed access to the bitmaps embedded as "cylerix.Eyes". Every image property reads
    /// through the shared ResourceManager below.
    /// </summary>
    [DebuggerNonUserCode, GeneratedCode("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0")]
    internal class Eyes
    {
        /// <summary>
        /// Stays null until Culture is set, and is passed to every GetObject call below.
        /// </summary>
        private static CultureInfo resourceCulture;
        /// <summary>
        /// Created once by the ResourceManager getter and reused afterwards.
        /// </summary>
        private static ResourceManager resourceMan;

        internal Eyes()
        {
        }

        [EditorBrowsable(EditorBrowsableState.Advanced)]
        internal static CultureInfo Culture
        {
            get
            {
                return resourceCulture;
            }
            set
            {
                resourceCulture = value;
            }
        }

        internal static Bitmap cillian
        {
            get
            {
                // GetObject returns null when no resource has this name, and the cast throws if
                // the stored object is not a Bitmap.
                return (Bitmap) ResourceManager.GetObject("cillian", resourceCulture);
            }
        }

        internal static Bitmap data
        {
            get
            {
                return (Bitmap) ResourceManager.GetObject("data", resourceCulture);
            }
        }

        [EditorBrowsable(EditorBrowsableState.Advanced)]
        internal static ResourceManager ResourceManager
        {
            get
            {
                // Created only on first access and reused on every later call.
                if (object.ReferenceEquals(resourceMan, null))
                {
                    resourceMan = new ResourceManager("cylerix.Eyes", typeof(Eyes).Assembly);
                }
                return resourceMan;
            }
        }

        internal static Bitmap sauron
        {
            get
            {
                return (Bitmap) ResourceManager.GetObject("sauron", resourceCulture);
            }
        }

        internal static Bitmap spidey
        {
            get
            {
                return (Bitmap) ResourceManager.GetObject("spidey", resourceCulture);
            }
        }

        internal static Bitmap terminator
        {
            get
            {
                return (Bitmap) ResourceManager.GetObject("terminator", resourceCulture);
            }
        }

        internal static Bitmap wolverine
        {
            get
            {
                return (Bitmap) ResourceManager.GetObject("wolverine", resourceCulture);
            }
        }
    }
}
