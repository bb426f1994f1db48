/*
 * Holds one row to import: the target table's short name, its action, and a mutable field map
 * keyed by column short name. Setting a field replaces any earlier value, and GetField returns
 * null for absent names.
 */
namespace Import
{
  using System.Collections.Generic;

  internal class Record
  {
    private Dictionary<string, string> _fields = new Dictionary<string, string>();

    public Record(string table, string action)
    {
      Table = table;
      Action = action;
    }

    public string Table { get; private set; }

    public string Action { get; private set; }

    public Dictionary<string, string> Fields
    {
      get { return _fields; }
    }

    public void AddOrUpdateField(string name, string value)
    {
      _fields[name] = value;
    }

    public string GetField(string name)
    {
      if (_fields.ContainsKey(name))
      {
        return _fields[name];
      }

      return null;
    }
  }
}
