// Stand-in: FluentCommandLineParser (Fclp) is not served; this holds only the members Import calls.
// Options are given as -x or --name; a bool option is true when present (or takes a following true/false),
// a List<string> option takes every following value up to the next option.
using System;
using System.Collections.Generic;
using System.Linq.Expressions;
using System.Reflection;

namespace Fclp
{
  public interface ICommandLineParserResult
  {
    bool HasErrors { get; }
  }

  public class FluentCommandLineParser<T> where T : new()
  {
    private readonly List<Option> options = new List<Option>();

    public T Object { get; } = new T();

    public Option Setup<TProperty>(Expression<Func<T, TProperty>> property)
    {
      var option = new Option((PropertyInfo) ((MemberExpression) property.Body).Member);
      options.Add(option);
      return option;
    }

    public ICommandLineParserResult Parse(string[] args)
    {
      var result = new Result();
      var given = new HashSet<Option>();

      foreach (var option in options)
      {
        if (option.HasDefault)
        {
          option.Property.SetValue(Object, option.Default);
        }
      }

      for (int index = 0; index < args.Length; index++)
      {
        var option = options.Find(o => args[index] == "-" + o.ShortName || args[index] == "--" + o.LongName);
        var values = new List<string>();

        while (index + 1 < args.Length && !args[index + 1].StartsWith("-"))
        {
          values.Add(args[++index]);
        }

        // An argument that matches no option sets HasErrors in this stub, whereas Fclp collects
        // such arguments as additional options found and does not count them as errors.
        if (option == null)
        {
          result.HasErrors = true;
          continue;
        }

        Type type = option.Property.PropertyType;

        if (type == typeof(bool) && values.Count <= 1)
        {
          option.Property.SetValue(Object, values.Count == 0 || bool.Parse(values[0]));
        }
        else if (type == typeof(List<string>) && values.Count > 0)
        {
          option.Property.SetValue(Object, values);
        }
        else if (type == typeof(string) && values.Count == 1)
        {
          option.Property.SetValue(Object, values[0]);
        }
        else
        {
          // Only bool, string and List<string> properties are filled in this stub, and any other
          // property type sets HasErrors, whereas Fclp also parses types such as int, double,
          // enums and DateTime.
          result.HasErrors = true;
        }

        given.Add(option);
      }

      foreach (var option in options)
      {
        if (option.IsRequired && !given.Contains(option))
        {
          result.HasErrors = true;
        }
      }

      return result;
    }

    private class Result : ICommandLineParserResult
    {
      public bool HasErrors { get; set; }
    }

    public class Option
    {
      internal Option(PropertyInfo property)
      {
        Property = property;
      }

      internal PropertyInfo Property { get; }
      internal char ShortName { get; private set; }
      internal string LongName { get; private set; }
      internal bool IsRequired { get; private set; }
      internal bool HasDefault { get; private set; }
      internal object Default { get; private set; }

      public Option As(char shortOption, string longOption)
      {
        ShortName = shortOption;
        LongName = longOption;
        return this;
      }

      public Option SetDefault(object value)
      {
        HasDefault = true;
        Default = value;
        return this;
      }

      public Option Required()
      {
        IsRequired = true;
        return this;
      }
    }
  }
}
