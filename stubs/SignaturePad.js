// Stands in for the signature pad device and its browser control: the signer draws with the mouse on
// the page's canvas (white background), and on submit the drawing goes into hdnSignature as base64 JPEG.
window.addEventListener("load", function () {
  var canvas = document.getElementById("cnvSignature");
  var context = canvas.getContext("2d");
  var drawing = false, signed = false;
  context.fillStyle = "#fff";
  context.fillRect(0, 0, canvas.width, canvas.height);
  canvas.addEventListener("mousedown", function (e) {
    drawing = signed = true;
    context.beginPath();
    context.moveTo(e.offsetX, e.offsetY);
  });
  canvas.addEventListener("mousemove", function (e) {
    if (drawing) {
      context.lineTo(e.offsetX, e.offsetY);
      context.stroke();
    }
  });
  document.addEventListener("mouseup", function () { drawing = false; });
  document.forms[0].addEventListener("submit", function () {
    if (signed) document.getElementById("hdnSignature").value = canvas.toDataURL("image/jpeg").split(",")[1];
  });
});
