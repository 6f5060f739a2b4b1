// Stand-in for Telerik (see README): only the members the parts call.
namespace TelerikStub { internal static class Placeholder { } }
