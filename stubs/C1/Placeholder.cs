// Stand-in for C1 (see README): only the members the parts call.
namespace C1Stub { internal static class Placeholder { } }
