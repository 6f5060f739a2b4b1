// Stand-in for DevExpress (see README): only the members the parts call.
namespace DevExpressStub { internal static class Placeholder { } }
