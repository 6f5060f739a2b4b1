// Stand-in for VB6Compat (see README): only the members the parts call.
namespace VB6CompatStub { internal static class Placeholder { } }
