namespace PBrushVcs8.Properties
{
    /// <summary>
    ///   A strongly typed resource class for looking up the pipe brush bitmaps.
    /// </summary>
    internal class Resources
    {
        private static global::System.Resources.ResourceManager resourceMan;

        internal static global::System.Resources.ResourceManager ResourceManager
        {
            get
            {
                if (resourceMan == null)
                {
                    resourceMan = new global::System.Resources.ResourceManager("PBrushVcs8.Properties.Resources", typeof(Resources).Assembly);
                }
                return resourceMan;
            }
        }

        internal static System.Drawing.Bitmap PipeLS
        {
            get { return (System.Drawing.Bitmap)ResourceManager.GetObject("PipeLS"); }
        }

        internal static System.Drawing.Bitmap PipeTr
        {
            get { return (System.Drawing.Bitmap)ResourceManager.GetObject("PipeTr"); }
        }
    }
}
