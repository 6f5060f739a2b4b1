/*
 * Lists two input data kinds; Text is 0, so it is the default.
 */
namespace DordeRia.component
{
  public enum InputDataType {
    Text,
    Number
  }
}
