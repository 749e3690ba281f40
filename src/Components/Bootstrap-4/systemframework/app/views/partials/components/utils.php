<div id="page-loading" class="p-3 text-center" style="display:none">Loading...</div>
