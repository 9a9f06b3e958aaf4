namespace Super.ViewModels
{
    /// <summary>
    /// The login account as the service returns it.
    /// </summary>
    public class User
    {
    }
}
