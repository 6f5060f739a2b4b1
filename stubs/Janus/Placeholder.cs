// Stand-in for Janus (see README): only the members the parts call.
namespace JanusStub { internal static class Placeholder { } }
