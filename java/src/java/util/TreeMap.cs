/*
 * Exposes a Java TreeMap that lives in the JVM to C# code through Caffeine.Jni. The static
 * constructor looks up the Java class once and caches one handle per Java constructor and one per
 * wrapped method, each found by name plus JNI type descriptor. Each instance member then passes
 * its receiver and arguments to the matching cached handle. It either returns a primitive result
 * directly or wraps the returned reference in a C# proxy for the Java return type. No map state is
 * kept on the C# side: ordering, comparison and storage all happen in the Java object, so every
 * call crosses into the JVM.
 */
using System;

namespace java.util
{
	public class TreeMap : AbstractMap, NavigableMap, SortedMap, Map, java.lang.Cloneable, java.io.Serializable
	{
		/// <summary>
		/// Handle to the Java class, set once by the static constructor and also exposed through
		/// the JClass property.
		/// </summary>
		private static readonly Caffeine.Jni.JClass clazz;
		/// <summary>
		/// Handles for the four Java constructors; the public C# constructors choose among them by
		/// the static type of their argument.
		/// </summary>
		private static readonly Caffeine.Jni.JConstructor ctor0, ctor1, ctor2, ctor3;
		/// <summary>
		/// Method handles numbered in lookup order; the numeric suffix is what separates overloads
		/// that share a Java name, such as headMap_mid4 and headMap_mid5.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod clone_mid0, firstEntry_mid1, comparator_mid2, firstKey_mid3, headMap_mid4, headMap_mid5, lastKey_mid6, subMap_mid7, subMap_mid8, tailMap_mid9, tailMap_mid10, ceilingEntry_mid11, ceilingKey_mid12, descendingKeySet_mid13, descendingMap_mid14, floorEntry_mid15, floorKey_mid16, higherEntry_mid17, higherKey_mid18, lastEntry_mid19, lowerEntry_mid20, lowerKey_mid21, navigableKeySet_mid22, pollFirstEntry_mid23, pollLastEntry_mid24, remove_mid25, get_mid26, put_mid27, values_mid28, clear_mid29, size_mid30, entrySet_mid31, putAll_mid32, keySet_mid33, containsKey_mid34, containsValue_mid35;

		static TreeMap() {
			// The class is named in JVM internal form, with slashes instead of dots; if this or
			// any later lookup throws, the type initializer fails and no member of this wrapper
			// can be used.
			clazz = Caffeine.Jni.JClass.ForName("java/util/TreeMap");
			// Constructor descriptors list the parameter types and end in V for void; each must
			// match a Java constructor exactly or the lookup fails.
			ctor0 = clazz.GetConstructor("(Ljava/util/SortedMap;)V");
			ctor1 = clazz.GetConstructor("(Ljava/util/Map;)V");
			ctor2 = clazz.GetConstructor("(Ljava/util/Comparator;)V");
			ctor3 = clazz.GetConstructor("()V");
			clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
			firstEntry_mid1 = clazz.GetMethod("firstEntry", "()Ljava/util/Map$Entry;");
			comparator_mid2 = clazz.GetMethod("comparator", "()Ljava/util/Comparator;");
			firstKey_mid3 = clazz.GetMethod("firstKey", "()Ljava/lang/Object;");
			// Z marks the boolean inclusive flag, which is all that tells this headMap apart from
			// the one-argument form that returns a SortedMap.
			headMap_mid4 = clazz.GetMethod("headMap", "(Ljava/lang/Object;Z)Ljava/util/NavigableMap;");
			headMap_mid5 = clazz.GetMethod("headMap", "(Ljava/lang/Object;)Ljava/util/SortedMap;");
			lastKey_mid6 = clazz.GetMethod("lastKey", "()Ljava/lang/Object;");
			subMap_mid7 = clazz.GetMethod("subMap", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/util/SortedMap;");
			// Parameters read as fromKey, fromInclusive, toKey, toInclusive.
			subMap_mid8 = clazz.GetMethod("subMap", "(Ljava/lang/Object;ZLjava/lang/Object;Z)Ljava/util/NavigableMap;");
			tailMap_mid9 = clazz.GetMethod("tailMap", "(Ljava/lang/Object;)Ljava/util/SortedMap;");
			tailMap_mid10 = clazz.GetMethod("tailMap", "(Ljava/lang/Object;Z)Ljava/util/NavigableMap;");
			ceilingEntry_mid11 = clazz.GetMethod("ceilingEntry", "(Ljava/lang/Object;)Ljava/util/Map$Entry;");
			ceilingKey_mid12 = clazz.GetMethod("ceilingKey", "(Ljava/lang/Object;)Ljava/lang/Object;");
			descendingKeySet_mid13 = clazz.GetMethod("descendingKeySet", "()Ljava/util/NavigableSet;");
			descendingMap_mid14 = clazz.GetMethod("descendingMap", "()Ljava/util/NavigableMap;");
			floorEntry_mid15 = clazz.GetMethod("floorEntry", "(Ljava/lang/Object;)Ljava/util/Map$Entry;");
			floorKey_mid16 = clazz.GetMethod("floorKey", "(Ljava/lang/Object;)Ljava/lang/Object;");
			higherEntry_mid17 = clazz.GetMethod("higherEntry", "(Ljava/lang/Object;)Ljava/util/Map$Entry;");
			higherKey_mid18 = clazz.GetMethod("higherKey", "(Ljava/lang/Object;)Ljava/lang/Object;");
			lastEntry_mid19 = clazz.GetMethod("lastEntry", "()Ljava/util/Map$Entry;");
			lowerEntry_mid20 = clazz.GetMethod("lowerEntry", "(Ljava/lang/Object;)Ljava/util/Map$Entry;");
			lowerKey_mid21 = clazz.GetMethod("lowerKey", "(Ljava/lang/Object;)Ljava/lang/Object;");
			navigableKeySet_mid22 = clazz.GetMethod("navigableKeySet", "()Ljava/util/NavigableSet;");
			pollFirstEntry_mid23 = clazz.GetMethod("pollFirstEntry", "()Ljava/util/Map$Entry;");
			pollLastEntry_mid24 = clazz.GetMethod("pollLastEntry", "()Ljava/util/Map$Entry;");
			remove_mid25 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Ljava/lang/Object;");
			get_mid26 = clazz.GetMethod("get", "(Ljava/lang/Object;)Ljava/lang/Object;");
			put_mid27 = clazz.GetMethod("put", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
			values_mid28 = clazz.GetMethod("values", "()Ljava/util/Collection;");
			clear_mid29 = clazz.GetMethod("clear", "()V");
			size_mid30 = clazz.GetMethod("size", "()I");
			entrySet_mid31 = clazz.GetMethod("entrySet", "()Ljava/util/Set;");
			putAll_mid32 = clazz.GetMethod("putAll", "(Ljava/util/Map;)V");
			keySet_mid33 = clazz.GetMethod("keySet", "()Ljava/util/Set;");
			containsKey_mid34 = clazz.GetMethod("containsKey", "(Ljava/lang/Object;)Z");
			containsValue_mid35 = clazz.GetMethod("containsValue", "(Ljava/lang/Object;)Z");
		}

		/// <summary>
		/// Copies the entries and, on the Java side, also the source's comparator; C# picks this
		/// overload over the Map one whenever the argument's static type is SortedMap.
		/// </summary>
		public TreeMap(java.util.SortedMap arg0) : base(ctor0, arg0) {}

		/// <summary>
		/// Copies entries from any Map, ordering them by the keys' natural order.
		/// </summary>
		public TreeMap(java.util.Map arg0) : base(ctor1, arg0) {}

		/// <summary>
		/// Creates an empty map ordered by the given comparator instead of natural key order.
		/// </summary>
		public TreeMap(java.util.Comparator arg0) : base(ctor2, arg0) {}

		public TreeMap() : base(ctor3) {}

		/// <summary>
		/// Lets subclasses pass their own Java constructor handle and arguments through to the base
		/// wrapper.
		/// </summary>
		protected TreeMap(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

		/// <summary>
		/// Wraps an existing Java object reference instead of creating a new Java TreeMap.
		/// </summary>
		public TreeMap(Caffeine.Jni.JObject other) : base(other) {}

		/// <summary>
		/// Gives callers the cached class handle, for example to look up further members
		/// themselves.
		/// </summary>
		public static Caffeine.Jni.JClass JClass {
			get { return clazz; }
		}

		public virtual java.lang.Object clone()
		{
			// Java's clone makes a shallow copy typed as Object, so the result here is wrapped
			// only as a plain java.lang.Object, not as a TreeMap.
			return new java.lang.Object(clone_mid0.CallObject(this));
		}

		public virtual Map_Entry firstEntry()
		{
			return new Map_EntryJNIImpl(firstEntry_mid1.CallObject(this));
		}

		public virtual java.util.Comparator comparator()
		{
			return new ComparatorJNIImpl(comparator_mid2.CallObject(this));
		}

		public virtual java.lang.Object firstKey()
		{
			return new java.lang.Object(firstKey_mid3.CallObject(this));
		}

		/// <summary>
		/// With arg1 true the bound key is included: for keys 1 to 5, headMap(3, true) views 1, 2,
		/// 3, while the one-argument overload below views only 1, 2. The result is a live view
		/// backed by this map, not a copy.
		/// </summary>
		public virtual java.util.NavigableMap headMap(java.lang.Object arg0, bool arg1)
		{
			return new NavigableMapJNIImpl(headMap_mid4.CallObject(this, arg0, arg1));
		}

		public virtual java.util.SortedMap headMap(java.lang.Object arg0)
		{
			return new SortedMapJNIImpl(headMap_mid5.CallObject(this, arg0));
		}

		public virtual java.lang.Object lastKey()
		{
			return new java.lang.Object(lastKey_mid6.CallObject(this));
		}

		public virtual java.util.SortedMap subMap(java.lang.Object arg0, java.lang.Object arg1)
		{
			return new SortedMapJNIImpl(subMap_mid7.CallObject(this, arg0, arg1));
		}

		/// <summary>
		/// For keys 1 to 5, subMap(2, false, 4, true) views 3 and 4; the two-argument overload
		/// above behaves as an inclusive start with an exclusive end.
		/// </summary>
		public virtual java.util.NavigableMap subMap(java.lang.Object arg0, bool arg1, java.lang.Object arg2, bool arg3)
		{
			return new NavigableMapJNIImpl(subMap_mid8.CallObject(this, arg0, arg1, arg2, arg3));
		}

		public virtual java.util.SortedMap tailMap(java.lang.Object arg0)
		{
			return new SortedMapJNIImpl(tailMap_mid9.CallObject(this, arg0));
		}

		/// <summary>
		/// The flag works as in headMap: for keys 1 to 5, tailMap(3, false) views 4 and 5, while
		/// tailMap(3) views 3, 4 and 5.
		/// </summary>
		public virtual java.util.NavigableMap tailMap(java.lang.Object arg0, bool arg1)
		{
			return new NavigableMapJNIImpl(tailMap_mid10.CallObject(this, arg0, arg1));
		}

		/// <summary>
		/// Finds the least entry whose key is at or above arg0: for keys 10 and 20,
		/// ceilingEntry(15) gives the entry for 20.
		/// </summary>
		public virtual Map_Entry ceilingEntry(java.lang.Object arg0)
		{
			return new Map_EntryJNIImpl(ceilingEntry_mid11.CallObject(this, arg0));
		}

		public virtual java.lang.Object ceilingKey(java.lang.Object arg0)
		{
			return new java.lang.Object(ceilingKey_mid12.CallObject(this, arg0));
		}

		public virtual java.util.NavigableSet descendingKeySet()
		{
			return new NavigableSetJNIImpl(descendingKeySet_mid13.CallObject(this));
		}

		/// <summary>
		/// Reverse-order view backed by the same Java map, so changes in either one show in the
		/// other.
		/// </summary>
		public virtual java.util.NavigableMap descendingMap()
		{
			return new NavigableMapJNIImpl(descendingMap_mid14.CallObject(this));
		}

		/// <summary>
		/// Finds the greatest entry whose key is at or below arg0: for keys 10 and 20,
		/// floorEntry(15) gives the entry for 10.
		/// </summary>
		public virtual Map_Entry floorEntry(java.lang.Object arg0)
		{
			return new Map_EntryJNIImpl(floorEntry_mid15.CallObject(this, arg0));
		}

		public virtual java.lang.Object floorKey(java.lang.Object arg0)
		{
			return new java.lang.Object(floorKey_mid16.CallObject(this, arg0));
		}

		/// <summary>
		/// Strict counterpart of ceilingEntry: for keys 10 and 20, higherEntry(20) finds no entry,
		/// while ceilingEntry(20) gives 20.
		/// </summary>
		public virtual Map_Entry higherEntry(java.lang.Object arg0)
		{
			return new Map_EntryJNIImpl(higherEntry_mid17.CallObject(this, arg0));
		}

		public virtual java.lang.Object higherKey(java.lang.Object arg0)
		{
			return new java.lang.Object(higherKey_mid18.CallObject(this, arg0));
		}

		public virtual Map_Entry lastEntry()
		{
			return new Map_EntryJNIImpl(lastEntry_mid19.CallObject(this));
		}

		/// <summary>
		/// Strict counterpart of floorEntry: the key equal to arg0 is skipped.
		/// </summary>
		public virtual Map_Entry lowerEntry(java.lang.Object arg0)
		{
			return new Map_EntryJNIImpl(lowerEntry_mid20.CallObject(this, arg0));
		}

		public virtual java.lang.Object lowerKey(java.lang.Object arg0)
		{
			return new java.lang.Object(lowerKey_mid21.CallObject(this, arg0));
		}

		public virtual java.util.NavigableSet navigableKeySet()
		{
			return new NavigableSetJNIImpl(navigableKeySet_mid22.CallObject(this));
		}

		/// <summary>
		/// Unlike firstEntry, this removes the returned entry from the Java map.
		/// </summary>
		public virtual Map_Entry pollFirstEntry()
		{
			return new Map_EntryJNIImpl(pollFirstEntry_mid23.CallObject(this));
		}

		public virtual Map_Entry pollLastEntry()
		{
			return new Map_EntryJNIImpl(pollLastEntry_mid24.CallObject(this));
		}

		/// <summary>
		/// Returns the value the key had before removal, wrapped as java.lang.Object.
		/// </summary>
		public override java.lang.Object remove(java.lang.Object arg0)
		{
			return new java.lang.Object(remove_mid25.CallObject(this, arg0));
		}

		public override java.lang.Object get(java.lang.Object arg0)
		{
			return new java.lang.Object(get_mid26.CallObject(this, arg0));
		}

		public override java.lang.Object put(java.lang.Object arg0, java.lang.Object arg1)
		{
			return new java.lang.Object(put_mid27.CallObject(this, arg0, arg1));
		}

		public override java.util.Collection values()
		{
			return new CollectionJNIImpl(values_mid28.CallObject(this));
		}

		/// <summary>
		/// Empties the Java map; views taken from it earlier see the change because they are backed
		/// by it.
		/// </summary>
		public override void clear()
		{
			clear_mid29.CallVoid(this);
		}

		/// <summary>
		/// Uses CallInt because the descriptor returns I, a primitive int, so no wrapper object is
		/// created.
		/// </summary>
		public override int size()
		{
			return size_mid30.CallInt(this);
		}

		public override java.util.Set entrySet()
		{
			return new SetJNIImpl(entrySet_mid31.CallObject(this));
		}

		/// <summary>
		/// The entries of arg0 are copied inside the JVM and ordered by this map's comparator or
		/// natural order.
		/// </summary>
		public override void putAll(java.util.Map arg0)
		{
			putAll_mid32.CallVoid(this, arg0);
		}

		public override java.util.Set keySet()
		{
			return new SetJNIImpl(keySet_mid33.CallObject(this));
		}

		/// <summary>
		/// Returns the Java boolean, Z in the descriptor, directly without wrapping.
		/// </summary>
		public override bool containsKey(java.lang.Object arg0)
		{
			return containsKey_mid34.CallBoolean(this, arg0);
		}

		public override bool containsValue(java.lang.Object arg0)
		{
			return containsValue_mid35.CallBoolean(this, arg0);
		}
	}
}
