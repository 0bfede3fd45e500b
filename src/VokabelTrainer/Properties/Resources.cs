/*
 * Reads two arrow bitmaps by name from the resource set embedded in this assembly.
 */
using System.Drawing;
using System.Resources;

namespace VokabelTrainer.Properties
{
    /// <summary>
    /// The images of Resources.resx (blank placeholders).
    /// </summary>
    internal static class Resources
    {
        /// <summary>
        /// Looks resources up under the assembly's Properties.Resources name; each property casts
        /// the stored object to Bitmap.
        /// </summary>
        private static readonly ResourceManager Manager = new ResourceManager("VokabelTrainer.Properties.Resources", typeof(Resources).Assembly);

        internal static Bitmap level_arrow => (Bitmap)Manager.GetObject("level_arrow");

        internal static Bitmap level_arrow_active => (Bitmap)Manager.GetObject("level_arrow_active");
    }
}
