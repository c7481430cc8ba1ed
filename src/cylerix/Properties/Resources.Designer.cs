namespace cylerix.Properties
{
    using System.CodeDom.Compiler;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Drawing;
    using System.Globalization;
    using System.Resources;

    /// <summary>
    /// Strongly typed access to the toolbar bitmaps embedded as "cylerix.Properties.Resources".
    /// </summary>
    [DebuggerNonUserCode, GeneratedCode("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0")]
    internal class Resources
    {
        private static CultureInfo resourceCulture;
        private static ResourceManager resourceMan;

        internal Resources()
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

        [EditorBrowsable(EditorBrowsableState.Advanced)]
        internal static ResourceManager ResourceManager
        {
            get
            {
                if (object.ReferenceEquals(resourceMan, null))
                {
                    resourceMan = new ResourceManager("cylerix.Properties.Resources", typeof(Resources).Assembly);
                }
                return resourceMan;
            }
        }

        internal static Bitmap new_1
        {
            get
            {
                return (Bitmap) ResourceManager.GetObject("new_1", resourceCulture);
            }
        }

        internal static Bitmap new_2
        {
            get
            {
                return (Bitmap) ResourceManager.GetObject("new_2", resourceCulture);
            }
        }

        internal static Bitmap new_4
        {
            get
            {
                return (Bitmap) ResourceManager.GetObject("new_4", resourceCulture);
            }
        }

        internal static Bitmap new_5
        {
            get
            {
                return (Bitmap) ResourceManager.GetObject("new_5", resourceCulture);
            }
        }

        internal static Bitmap new_6
        {
            get
            {
                return (Bitmap) ResourceManager.GetObject("new_6", resourceCulture);
            }
        }

        internal static Bitmap new_7
        {
            get
            {
                return (Bitmap) ResourceManager.GetObject("new_7", resourceCulture);
            }
        }
    }
}
