// Stand-in for the KineticaRT gauge library's data channel: the program only creates one (a needle names it by its Source text).
namespace KineticaRT.Channels
{
    public class Channel
    {
    }
}
