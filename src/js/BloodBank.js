// The message boxes that the code-behind's scripts call after Save, and the uppercase() plugin.
function ShowError(title, message) {
    alert(title + "\n\n" + message);
}

function ShowSuccess() {
    alert("Saved successfully");
}

// Turns the text of the matched fields to capitals as it is typed; bound by id on the document, so that it
// still holds after an UpdatePanel renders the field anew.
jQuery.fn.uppercase = function () {
    return this.each(function () {
        jQuery(document).on("input", "#" + this.id, function () {
            this.value = this.value.toUpperCase();
        });
    });
};
