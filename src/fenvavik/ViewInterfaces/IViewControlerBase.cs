using System.Windows.Forms;

namespace fenvavik.ViewInterfaces
{
    /// <summary>
    /// What every view controller offers: the settings it lays its view out from, the view itself
    /// and the folder its relative image paths start from.
    /// </summary>
    public interface IViewControlerBase
    {
        IAppearanceBase Appearance { get; set; }

        ContainerControl Control { get; }

        string ImagesBasePath { get; set; }
    }
}
