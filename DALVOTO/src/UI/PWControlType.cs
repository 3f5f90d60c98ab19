/*
 * Enumerates the kinds of control the UI package can place on a screen.
 */
namespace DALVOTO.UI
{
    public enum PwControlType
    {
        ChangeFormButton,
        ExecuteLogicButton,
        SetToValueButton,
        Image,
        Label,
        TextBox,
        VariableList,
        DropDown,
        WebControl,
    };
}
