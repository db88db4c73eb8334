/*
 * Holds one shared resource manager for the embedded "Resources.res_campoAyuda" resources in this
 * class's assembly.
 */
namespace Resources {
    public partial class res_campoAyuda {
        internal static readonly System.Resources.ResourceManager ResourceManager = new System.Resources.ResourceManager("Resources.res_campoAyuda", typeof(res_campoAyuda).Assembly);
        /// <summary>
        /// Null until assigned, because it has no initializer.
        /// </summary>
        internal static System.Globalization.CultureInfo resourceCulture;
    }
}
