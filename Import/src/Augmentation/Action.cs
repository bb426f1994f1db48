/*
 * Defines an augmentation step that is run on each parsed record.
 */
namespace Import.Augmentation
{

  interface Action
  {
    void Run(Record record);
  }
}
