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
                    ResourceManager manager = new ResourceManager("cylerix.Properties.Resources", typeof(Resources).Assembly);
                    resourceMan = manager;
                }
                return resourceMan;
            }
        }

        internal static Bitmap new_1
        {
            get
            {
                object obj2 = ResourceManager.GetObject("new_1", resourceCulture);
                return (Bitmap) obj2;
            }
        }

        internal static Bitmap new_2
        {
            get
            {
                object obj2 = ResourceManager.GetObject("new_2", resourceCulture);
                return (Bitmap) obj2;
            }
        }

        internal static Bitmap new_4
        {
            get
            {
                object obj2 = ResourceManager.GetObject("new_4", resourceCulture);
                return (Bitmap) obj2;
            }
        }

        internal static Bitmap new_5
        {
            get
            {
                object obj2 = ResourceManager.GetObject("new_5", resourceCulture);
                return (Bitmap) obj2;
            }
        }

        internal static Bitmap new_6
        {
            get
            {
                object obj2 = ResourceManager.GetObject("new_6", resourceCulture);
                return (Bitmap) obj2;
            }
        }

        internal static Bitmap new_7
        {
            get
            {
                object obj2 = ResourceManager.GetObject("new_7", resourceCulture);
                return (Bitmap) obj2;
            }
        }
    }
}
