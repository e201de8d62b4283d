namespace fenvavik.ViewInterfaces
{
    /// <summary>
    /// Marks the settings a view controller is built from; each controller casts it to its own
    /// appearance class.
    /// </summary>
    public interface IAppearanceBase
    {
    }
}
