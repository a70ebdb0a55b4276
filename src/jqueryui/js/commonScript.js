// Shows a message to the user.
function dispAlt(msg) {
    alert(msg);
}
