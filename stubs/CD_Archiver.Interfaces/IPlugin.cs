// Stand-in for the host program's (CD_Archiver's) contract assembly, which is not to be had.
// It declares only the two members that the SHA512 plug-in implements and the host calls.
using System.Collections.Generic;

namespace CD_Archiver.Interfaces
{
    public interface IPlugin
    {
        Dictionary<string, string> GetMetadata(string file, Dictionary<string, string> result);

        string Filter { get; }
    }
}
