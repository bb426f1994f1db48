/*
 * Gives C# code a Java TreeSet, a sorted set held in Java memory, by forwarding every call through
 * JNI. The static constructor resolves the class and a handle for each constructor and method by
 * JNI descriptor. Overloads such as headSet, subSet and tailSet differ only in descriptor, so each
 * gets its own field. Calls that return collections or iterators wrap the Java reference in the
 * matching JNIImpl wrapper, and element results are wrapped in java.lang.Object. The AbstractSet
 * members are overridden so that they go straight to the Java TreeSet.
 */
using Caffeine.Jni;

namespace java.util {

    public class TreeSet : AbstractSet, NavigableSet, java.lang.Cloneable, java.io.Serializable {
      private static readonly JClass clazz;
      private static readonly JConstructor ctor0;
      private static readonly JConstructor ctor1;
      private static readonly JConstructor ctor2;
      private static readonly JConstructor ctor3;
      private static readonly JMethod clone_mid0;
      private static readonly JMethod floor_mid1;
      private static readonly JMethod descendingIterator_mid2;
      private static readonly JMethod pollFirst_mid3;
      private static readonly JMethod pollLast_mid4;
      private static readonly JMethod last_mid5;
      private static readonly JMethod first_mid6;
      private static readonly JMethod comparator_mid7;
      private static readonly JMethod headSet_mid8;
      private static readonly JMethod headSet_mid9;
      private static readonly JMethod subSet_mid10;
      private static readonly JMethod subSet_mid11;
      private static readonly JMethod tailSet_mid12;
      private static readonly JMethod tailSet_mid13;
      private static readonly JMethod lower_mid14;
      private static readonly JMethod ceiling_mid15;
      private static readonly JMethod descendingSet_mid16;
      private static readonly JMethod higher_mid17;
      private static readonly JMethod add_mid18;
      private static readonly JMethod remove_mid19;
      private static readonly JMethod clear_mid20;
      private static readonly JMethod contains_mid21;
      private static readonly JMethod isEmpty_mid22;
      private static readonly JMethod size_mid23;
      private static readonly JMethod addAll_mid24;
      private static readonly JMethod iterator_mid25;

      static TreeSet() {
        clazz = JClass.ForName("java/util/TreeSet");
        ctor0 = clazz.GetConstructor("(Ljava/util/SortedSet;)V");
        ctor1 = clazz.GetConstructor("(Ljava/util/Collection;)V");
        ctor2 = clazz.GetConstructor("(Ljava/util/Comparator;)V");
        ctor3 = clazz.GetConstructor("()V");
        clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
        floor_mid1 = clazz.GetMethod("floor", "(Ljava/lang/Object;)Ljava/lang/Object;");
        descendingIterator_mid2 = clazz.GetMethod("descendingIterator", "()Ljava/util/Iterator;");
        pollFirst_mid3 = clazz.GetMethod("pollFirst", "()Ljava/lang/Object;");
        pollLast_mid4 = clazz.GetMethod("pollLast", "()Ljava/lang/Object;");
        last_mid5 = clazz.GetMethod("last", "()Ljava/lang/Object;");
        first_mid6 = clazz.GetMethod("first", "()Ljava/lang/Object;");
        comparator_mid7 = clazz.GetMethod("comparator", "()Ljava/util/Comparator;");
        headSet_mid8 = clazz.GetMethod("headSet", "(Ljava/lang/Object;)Ljava/util/SortedSet;");
        headSet_mid9 = clazz.GetMethod("headSet", "(Ljava/lang/Object;Z)Ljava/util/NavigableSet;");
        subSet_mid10 = clazz.GetMethod("subSet", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/util/SortedSet;");
        subSet_mid11 = clazz.GetMethod("subSet", "(Ljava/lang/Object;ZLjava/lang/Object;Z)Ljava/util/NavigableSet;");
        tailSet_mid12 = clazz.GetMethod("tailSet", "(Ljava/lang/Object;Z)Ljava/util/NavigableSet;");
        tailSet_mid13 = clazz.GetMethod("tailSet", "(Ljava/lang/Object;)Ljava/util/SortedSet;");
        lower_mid14 = clazz.GetMethod("lower", "(Ljava/lang/Object;)Ljava/lang/Object;");
        ceiling_mid15 = clazz.GetMethod("ceiling", "(Ljava/lang/Object;)Ljava/lang/Object;");
        descendingSet_mid16 = clazz.GetMethod("descendingSet", "()Ljava/util/NavigableSet;");
        higher_mid17 = clazz.GetMethod("higher", "(Ljava/lang/Object;)Ljava/lang/Object;");
        add_mid18 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
        remove_mid19 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
        clear_mid20 = clazz.GetMethod("clear", "()V");
        contains_mid21 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
        isEmpty_mid22 = clazz.GetMethod("isEmpty", "()Z");
        size_mid23 = clazz.GetMethod("size", "()I");
        addAll_mid24 = clazz.GetMethod("addAll", "(Ljava/util/Collection;)Z");
        iterator_mid25 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
      }

      /// <summary>
      /// Java copies the elements and keeps the ordering of the source sorted set.
      /// </summary>
      public TreeSet(java.util.SortedSet arg0)
        : base(ctor0, arg0)
      {
      }

      /// <summary>
      /// Java copies the elements and sorts them by their natural ordering.
      /// </summary>
      public TreeSet(Collection arg0)
        : base(ctor1, arg0)
      {
      }

      /// <summary>
      /// arg0 sets the element order. Java's TreeSet also uses it to detect duplicates, so two
      /// elements it compares as equal are kept only once.
      /// </summary>
      public TreeSet(Comparator arg0)
        : base(ctor2, arg0)
      {
      }

      /// <summary>
      /// Builds an empty Java set that orders elements by their natural ordering.
      /// </summary>
      public TreeSet()
        : base(ctor3)
      {
      }

      /// <summary>
      /// Lets a subclass pass its own Java constructor handle and arguments.
      /// </summary>
      protected TreeSet(JConstructor ctr, params object[] args)
        : base(ctr, args)
      {
      }

      /// <summary>
      /// Wraps an existing Java TreeSet reference and runs no Java constructor.
      /// </summary>
      public TreeSet(JObject other)
        : base(other)
      {
      }

      public static JClass JClass {get {return clazz;}}

      /// <summary>
      /// Java's clone is shallow, so the copy shares its elements with this set. The copy comes
      /// back typed as java.lang.Object, not TreeSet.
      /// </summary>
      public virtual java.lang.Object clone() {
        return new java.lang.Object(clone_mid0.CallObject(this));
      }

      /// <summary>
      /// The four navigation calls on {1,3,5}: floor(3) gives 3, lower(3) gives 1, ceiling(4) gives
      /// 5, and higher(5) finds no element, so Java returns null.
      /// </summary>
      public virtual java.lang.Object floor(java.lang.Object arg0) {
        return new java.lang.Object(floor_mid1.CallObject(this, arg0));
      }

      public virtual Iterator descendingIterator() {
        return new java.util.IteratorJNIImpl(descendingIterator_mid2.CallObject(this));
      }

      /// <summary>
      /// pollFirst and pollLast remove the element they return and give null on an empty set,
      /// whereas Java's first and last throw NoSuchElementException when the set is empty.
      /// </summary>
      public virtual java.lang.Object pollFirst() {
        return new java.lang.Object(pollFirst_mid3.CallObject(this));
      }

      public virtual java.lang.Object pollLast() {
        return new java.lang.Object(pollLast_mid4.CallObject(this));
      }

      public virtual java.lang.Object last() {
        return new java.lang.Object(last_mid5.CallObject(this));
      }

      public virtual java.lang.Object first() {
        return new java.lang.Object(first_mid6.CallObject(this));
      }

      /// <summary>
      /// Java returns null under natural ordering, and so does this; any other result is
      /// wrapped as ComparatorJNIImpl.
      /// </summary>
      public virtual Comparator comparator() {
        var result = comparator_mid7.CallObject(this);
        return result == null ? null : new java.util.ComparatorJNIImpl(result);
      }

      /// <summary>
      /// Returns a view backed by this set. On {1,3,5}, headSet(3) gives {1}, while headSet(3,
      /// true) includes the bound and gives {1,3}. The one-argument forms come back as SortedSet
      /// and the boolean forms as NavigableSet.
      /// </summary>
      public virtual SortedSet headSet(java.lang.Object arg0) {
        return new java.util.SortedSetJNIImpl(headSet_mid8.CallObject(this, arg0));
      }

      public virtual NavigableSet headSet(java.lang.Object arg0, bool arg1) {
        return new java.util.NavigableSetJNIImpl(headSet_mid9.CallObject(this, arg0, arg1));
      }

      public virtual SortedSet subSet(java.lang.Object arg0, java.lang.Object arg1) {
        return new java.util.SortedSetJNIImpl(subSet_mid10.CallObject(this, arg0, arg1));
      }

      /// <summary>
      /// arg1 and arg3 say whether the low and high bounds are included. subSet(1, true, 5, false)
      /// on {1,3,5} gives {1,3}, the same as the two-argument subSet(1, 5).
      /// </summary>
      public virtual NavigableSet subSet(java.lang.Object arg0, bool arg1, java.lang.Object arg2, bool arg3) {
        return new java.util.NavigableSetJNIImpl(subSet_mid11.CallObject(this, arg0, arg1, arg2, arg3));
      }

      /// <summary>
      /// On {1,3,5}, tailSet(3, false) gives {5}, while the one-argument tailSet(3) includes the
      /// bound and gives {3,5}.
      /// </summary>
      public virtual NavigableSet tailSet(java.lang.Object arg0, bool arg1) {
        return new java.util.NavigableSetJNIImpl(tailSet_mid12.CallObject(this, arg0, arg1));
      }

      public virtual SortedSet tailSet(java.lang.Object arg0) {
        return new java.util.SortedSetJNIImpl(tailSet_mid13.CallObject(this, arg0));
      }

      public virtual java.lang.Object lower(java.lang.Object arg0) {
        return new java.lang.Object(lower_mid14.CallObject(this, arg0));
      }

      public virtual java.lang.Object ceiling(java.lang.Object arg0) {
        return new java.lang.Object(ceiling_mid15.CallObject(this, arg0));
      }

      /// <summary>
      /// Returns a reverse-order view over the same elements, so a change through either the view
      /// or this set shows up in both.
      /// </summary>
      public virtual NavigableSet descendingSet() {
        return new java.util.NavigableSetJNIImpl(descendingSet_mid16.CallObject(this));
      }

      public virtual java.lang.Object higher(java.lang.Object arg0) {
        return new java.lang.Object(higher_mid17.CallObject(this, arg0));
      }

      /// <summary>
      /// Returns false when the ordering already finds an equal element in the set.
      /// </summary>
      public override bool add(java.lang.Object arg0) {
        return add_mid18.CallBoolean(this, arg0);
      }

      public override bool remove(java.lang.Object arg0) {
        return remove_mid19.CallBoolean(this, arg0);
      }

      public override void clear() {
        clear_mid20.CallVoid(this);
      }

      public override bool contains(java.lang.Object arg0) {
        return contains_mid21.CallBoolean(this, arg0);
      }

      public override bool isEmpty() {
        return isEmpty_mid22.CallBoolean(this);
      }

      public override int size() {
        return size_mid23.CallInt(this);
      }

      public override bool addAll(java.util.Collection arg0) {
        return addAll_mid24.CallBoolean(this, arg0);
      }

      /// <summary>
      /// Walks the elements in ascending order, the reverse of descendingIterator.
      /// </summary>
      public override Iterator iterator() {
        return new java.util.IteratorJNIImpl(iterator_mid25.CallObject(this));
      }

    }
}
