// The message boxes that the code-behind's scripts call after Save, and the uppercase() plugin.
function ShowError(title, message) {
    alert(title + "\n\n" + message);
}

function ShowSuccess() {
    alert("Saved successfully");
}

// Turns the text of the matched fields to capitals as it is typed.
jQuery.fn.uppercase = function () {
    return this.on("input", function () {
        this.value = this.value.toUpperCase();
    });
};
