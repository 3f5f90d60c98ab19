using System.Collections.Generic;

namespace DALVOTO
{
    /// <summary>
    /// The dictionary PWConfig keeps its screens, variables, logic charts and security levels in.
    /// </summary>
    public class SerializableDictionary<TKey, TValue> : Dictionary<TKey, TValue>
    {
    }
}
