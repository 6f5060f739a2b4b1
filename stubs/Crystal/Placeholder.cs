// Stand-in for Crystal (see README): only the members the parts call.
namespace CrystalStub { internal static class Placeholder { } }
