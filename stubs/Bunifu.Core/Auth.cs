// Stand-in for the vendor's licence check, which can't be had here. It holds no key and
// accepts none: every call is refused, the refusal goes to standard error, and the caller
// goes on as its own code decides.
using System;

namespace Bunifu.Core
{
    public static class Auth
    {
        public static bool InitializeComponent(string product)
        {
            Console.Error.WriteLine("Licence check refused for \"" + product + "\": this stand-in holds no licence.");
            return false;
        }
    }
}
