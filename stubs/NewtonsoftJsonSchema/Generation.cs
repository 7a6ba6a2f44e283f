// Stand-in for Newtonsoft.Json.Schema.Generation (the library may not be used here): the callers
// import this namespace but call none of its members, so it only holds this marker.
namespace Newtonsoft.Json.Schema.Generation
{
    internal static class GenerationNamespace
    {
    }
}
