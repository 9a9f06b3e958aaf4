namespace Super.ViewModels
{
    /// <summary>
    /// The REST service's addresses: the stand-in in stubs/, on this machine.
    /// </summary>
    public static class Router
    {
        public const string Customer = "http://localhost:3000/customer";
        public const string Usuario = "http://localhost:3000/usuario";
    }
}
