// Stand-in for the licence server that 015 ZalmeLix asks whether this machine holds a licence of a
// program (ClSesion.EstaActivado). The server is not rebuilt, and no key is made for it: this
// stand-in always refuses, with no licences, so every program runs as DEMO.
namespace ZalmeLixRegistro
{
    public static class ClRegistro
    {
        /// <summary>Whether the machine is registered for the program and version; never here (0 licences).</summary>
        public static bool EstaRegistradoEquipo(string programa, int versionMayor, object equipo, ref int numLicencias, int modo, string mensaje)
        {
            numLicencias = 0;
            return false;
        }
    }
}
