// Shows a message to the user.
function ShowError(title, message) {
    alert(title + ': ' + message);
}
