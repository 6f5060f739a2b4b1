// Stand-in for Stimulsoft (see README): only the members the parts call.
namespace StimulsoftStub { internal static class Placeholder { } }
